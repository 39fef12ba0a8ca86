' Builds the filter for the inventory change by account set report from the four columns Value,
' name_tx, dt and Reason. Each public SetWhere_ method adds one condition to the query inherited
' from BaseQueryHelper, so calls made before the query runs accumulate. Blank text is ignored,
' numeric equality skips zero, and dates must satisfy IsDate. Range, truncated-date and in-list
' filters fill the fields of an object from NewQueryCriteria rather than calling AddCriteria.
Imports GalriVik


''' <summary>
''' Holds no state of its own. All criteria land on the query owned by BaseQueryHelper, reached
''' through m_DataQuery or DataQuery.
''' </summary>
Public Class V_InventoryChangeByAccountSetReportQueryHelper
	Inherits BaseQueryHelper

#Region " Where Functions"


#Region " Value"

    '*********************************************************************************************
    'Property:		Value 
    'DataType:	System.Decimal
    'Default Where Option: Equals
    '*********************************************************************************************
    Public Sub SetWhere_Value_Equals(ByVal value As System.String)
        ' A Value of zero is skipped. For example, "0.00" passes IsNumeric, converts to Double 0
        ' and exits, so an equality filter for zero is never added here.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsNumeric(value)) OrElse CType(value, System.Double) = 0 Then Exit Sub
        ' The value is converted to Decimal before the call.
        m_DataQuery.AddCriteria("Value", CType(value, System.Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    '*********************************************************************************************
    'Property:	Value 
    'DataType:	System.Decimal
    'Default Where Option: GreaterThan
    '*********************************************************************************************
    Public Sub SetWhere_Value_GreaterThan(ByVal value As System.String)
        ' No zero test is made here, and the raw string is passed unconverted on the next line.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsNumeric(value)) Then Exit Sub
        m_DataQuery.AddCriteria("Value", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    '*********************************************************************************************
    'Property:	Value 
    'DataType:	System.Decimal
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_Value_IN_List(ByVal values As List(Of System.String))
        ' The list must be non-null because Count is read first. An empty list adds nothing.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Value"
        Criteria.op = DataqueryOps.InQuery
        ' The strings are stored as given, with no numeric validation.
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	Value 
    'DataType:	System.Decimal
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Value_IsNull()
        ' An empty string fills the value slot because a null test compares against nothing.
        m_DataQuery.AddCriteria("Value", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Value 
    'DataType:	System.Decimal
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Value_IsNotNull()
        m_DataQuery.AddCriteria("Value", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " name_tx"

    ''' <summary>
    ''' Only null or whitespace-only text is rejected. Other text, including its surrounding spaces,
    ''' is used as is.
    ''' </summary>
    Public Sub SetWhere_name_tx_Equals(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_name_tx_Contains(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_name_tx_StartsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_name_tx_EndsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_name_tx_EqualsNoCase(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' This differs from Equals only by the trailing True argument.
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes "C", "E", "SW", "EW" and "ENC" are matched exactly. An empty or Nothing option
    ''' falls into the "E" branch, since Visual Basic treats Nothing as equal to an empty string,
    ''' and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_name_tx(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '*********************************************************************************************
    'Property:	name_tx 
    'DataType:	System.String
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_name_tx_IN_List(ByVal values As List(Of System.String))
        ' A Nothing list throws on Count, while an empty list is skipped.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "name_tx"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	name_tx 
    'DataType:	System.String
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_name_tx_IsNull()
        m_DataQuery.AddCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	name_tx 
    'DataType:	System.String
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_name_tx_IsNotNull()
        m_DataQuery.AddCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " dt"

    '*********************************************************************************************
    'Property:		dt 
    'DataType:	System.DateTime
    'Default Where Option: Equals
    '*********************************************************************************************
    Public Sub SetWhere_dt_Equals(ByVal value As System.String)
        ' Input must parse as a date. The full DateTime, including any time of day, is compared
        ' without truncation.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsDate(value)) Then Exit Sub
        m_DataQuery.AddCriteria("dt", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    '*********************************************************************************************
    'Property:	dt 
    'DataType:	System.DateTime
    'Default Where Option: as Range
    '*********************************************************************************************
    Public Sub SetWhere_dt_Range(ByVal StartValue As System.String, ByVal EndValue As System.String)
        ' Delegates with TruncDateField True.
        SetWhere_dt_Range(StartValue, EndValue, True)
    End Sub
    '*********************************************************************************************
    'Property:	dt 
    'DataType:	System.DateTime
    'Default Where Option: as Range
    '*********************************************************************************************
    Public Sub SetWhere_dt_Range(ByVal StartValue As System.String, ByVal EndValue As System.String, ByVal TruncDateField As Boolean)
        ' Only the start is checked for blankness. A blank start with a valid end adds nothing.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both values must parse for a Between condition. IsDate(Nothing) is False, so a missing
        ' end falls through to the next branch.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Q.colname = "dt"
            Q.value = CType(StartValue, DateTime)
            Q.Endvalue = CType(EndValue, DateTime)
            Q.op = DataqueryOps.Between
            Q.TruncDate = TruncDateField
        ElseIf (IsDate(StartValue)) Then
            Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Q.colname = "dt"
            Q.value = CType(StartValue, DateTime)
            Q.op = DataqueryOps._Equals
            Q.TruncDate = TruncDateField
            Q.DataType = "DateTime"
        End If

    End Sub
    '*********************************************************************************************
    'Property:	dt 
    'DataType:	System.DateTime
    'Default Where Option: Date Equals
    '*********************************************************************************************
    Public Sub SetWhere_dt_DateTrunc(ByVal value As System.String)
        ' This always sets TruncDate, unlike SetWhere_dt_Equals, which passes the full DateTime
        ' through AddCriteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsDate(value)) Then Exit Sub
        Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        Criteria.colname = "dt"
        Criteria.value = CType(value, DateTime)
        Criteria.op = DataqueryOps._Equals
        Criteria.TruncDate = True
        Criteria.DataType = "DateTime"
    End Sub
    '*********************************************************************************************
    'Property:	dt 
    'DataType:	System.DateTime
    'Default Where Option: Greater Than
    '*********************************************************************************************
    Public Sub SetWhere_dt_GreaterThan(ByVal value As System.DateTime)
        ' The DateTime parameter is used directly with no validation, so each call adds a
        ' condition.
        m_DataQuery.AddCriteria("dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    '*********************************************************************************************
    'Property:	dt 
    'DataType:	System.DateTime
    'Default Where Option: Less Than
    '*********************************************************************************************
    Public Sub SetWhere_dt_LessThan(ByVal value As System.DateTime)
        ' Combining this with GreaterThan bounds dt on both sides without using Between.
        m_DataQuery.AddCriteria("dt", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    '*********************************************************************************************
    'Property:	dt 
    'DataType:	System.DateTime
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_dt_IsNull()
        ' A null check needs no value, only the column name and the "DateTime" tag.
        m_DataQuery.AddCriteria("dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	dt 
    'DataType:	System.DateTime
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_dt_IsNotNull()
        m_DataQuery.AddCriteria("dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Reason"

    ''' <summary>
    ''' Reason filters apply the same blank check as the other text columns and pass the value
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Reason_Equals(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Reason_Contains(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Reason_StartsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Reason_EndsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Reason_EqualsNoCase(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatch works as in SetWhere_name_tx. An empty or Nothing code gives plain Equals, "ENC"
    ''' gives Equals with True, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Reason(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Reason", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '*********************************************************************************************
    'Property:	Reason 
    'DataType:	System.String
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_Reason_IN_List(ByVal values As List(Of System.String))
        ' A non-null list is required, and the values are compared as text exactly as supplied.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Reason"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	Reason 
    'DataType:	System.String
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Reason_IsNull()
        m_DataQuery.AddCriteria("Reason", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Reason 
    'DataType:	System.String
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Reason_IsNotNull()
        ' Matches rows where Reason has any value, including an empty string, if the database
        ' stores one.
        m_DataQuery.AddCriteria("Reason", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#End Region

End Class
