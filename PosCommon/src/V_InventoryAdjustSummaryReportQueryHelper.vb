' Builds the filter for the inventory adjustment summary report by adding conditions to the query
' object inherited from BaseQueryHelper. Each public SetWhere_ method targets one column under a
' fixed literal name and applies one comparison. Callers run any mix of these before the query is
' executed. Text input is screened first: null, empty or whitespace-only values are dropped
' silently, numeric equality ignores zero, and date input must pass IsDate. Simple cases go
' through AddCriteria. Ranges, truncated dates and in-lists instead fill the fields of an object
' returned by NewQueryCriteria.
Imports GalriVik


''' <summary>
''' Keeps no fields of its own. Every method reads or extends the query state held by
''' BaseQueryHelper through m_DataQuery or DataQuery, so the criteria added by separate calls
''' accumulate on that shared query.
''' </summary>
Public Class V_InventoryAdjustSummaryReportQueryHelper
    Inherits BaseQueryHelper

#Region " Where Functions"


#Region " Adjust_Cost_Nr"

    '*********************************************************************************************
    'Property:		Adjust_Cost_Nr 
    'DataType:	System.Decimal
    'Default Where Option: Equals
    '*********************************************************************************************
    Public Sub SetWhere_Adjust_Cost_Nr_Equals(ByVal value As System.String)
        ' Screens out null, blank, non-numeric and zero input. For example, "0" or "0.00" converts
        ' to Double 0 and adds nothing, while "12.5" passes IsNumeric, converts to 12.5 and
        ' continues. Because of the zero test, this method cannot filter for a cost of exactly
        ' zero.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsNumeric(value)) OrElse CType(value, System.Double) = 0 Then Exit Sub
        ' The text is converted to Decimal before it is handed over, so this criterion carries a
        ' numeric value rather than the original string.
        m_DataQuery.AddCriteria("Adjust_Cost_Nr", CType(value, System.Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    '*********************************************************************************************
    'Property:	Adjust_Cost_Nr 
    'DataType:	System.Decimal
    'Default Where Option: GreaterThan
    '*********************************************************************************************
    Public Sub SetWhere_Adjust_Cost_Nr_GreaterThan(ByVal value As System.String)
        ' Unlike Equals, there is no zero test here, so "0" still produces a greater-than-zero
        ' condition.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsNumeric(value)) Then Exit Sub
        ' The untrimmed raw string is passed as the value, not a converted Decimal, and the
        ' "Decimal" tag is the only type information supplied.
        m_DataQuery.AddCriteria("Adjust_Cost_Nr", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    '*********************************************************************************************
    'Property:	Adjust_Cost_Nr 
    'DataType:	System.Decimal
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_Adjust_Cost_Nr_IN_List(ByVal values As List(Of System.String))
        ' The list must not be Nothing, because Count is read without a null check. An empty list
        ' adds no condition.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        ' The in-list values are not passed through AddCriteria. They are set on the
        ' StaticInValues field of the criterion object returned by NewQueryCriteria.
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Adjust_Cost_Nr"
        Criteria.op = DataqueryOps.InQuery
        ' The strings go in as given, with no IsNumeric screening, unlike the Equals and
        ' GreaterThan methods for this column.
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	Adjust_Cost_Nr 
    'DataType:	System.Decimal
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Adjust_Cost_Nr_IsNull()
        ' A null test needs no comparison value, so an empty string fills the value slot while the
        ' "Decimal" tag still names the column type.
        m_DataQuery.AddCriteria("Adjust_Cost_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Adjust_Cost_Nr 
    'DataType:	System.Decimal
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Adjust_Cost_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Adjust_Cost_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Ref_Adjust_CD"

    ''' <summary>
    ''' Whitespace-only input such as "   " counts as blank and is ignored. Any other value is
    ''' passed untrimmed, so leading or trailing spaces become part of the comparison.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_Equals(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Equals passes no trailing argument. EqualsNoCase below makes the identical call except
        ' for a trailing True, which Contains, StartsWith and EndsWith also pass.
        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ref_Adjust_CD_Contains(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ref_Adjust_CD_StartsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Startswith here and StartsWith in the dispatcher below are the same enum member, because
        ' Visual Basic identifiers ignore case.
        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ref_Adjust_CD_EndsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ref_Adjust_CD_EqualsNoCase(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Maps a short option code to one comparison: "C" gives Contains, "E" gives Equals, "SW" gives
    ''' StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the trailing True. Any other
    ''' code, such as "X", adds nothing. The codes are compared case-sensitively, so "c" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only when QueryOption is exactly "ENC". Anything empty has already been
            ' taken by the "E" branch above.
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '*********************************************************************************************
    'Property:	Ref_Adjust_CD 
    'DataType:	System.String
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_Ref_Adjust_CD_IN_List(ByVal values As List(Of System.String))
        ' The list must be non-null, and an empty list is skipped. The column is text, so the
        ' values are used exactly as given.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Ref_Adjust_CD"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	Ref_Adjust_CD 
    'DataType:	System.String
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Ref_Adjust_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Adjust_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Ref_Adjust_CD 
    'DataType:	System.String
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Ref_Adjust_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Adjust_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Name_TX"

    ''' <summary>
    ''' Name_TX follows the same pattern: the blank check drops null or whitespace-only text, and
    ''' non-blank text is passed without trimming.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' StartsWith, like Contains and EndsWith, passes the trailing True; of the simple methods,
        ' only Equals omits it.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes as the Ref_Adjust_CD version. Empty or Nothing yields plain
    ''' Equals, "ENC" yields Equals with True, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '*********************************************************************************************
    'Property:	Name_TX 
    'DataType:	System.String
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of System.String))
        ' The caller must supply a non-null list; an empty one adds no condition.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Name_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	Name_TX 
    'DataType:	System.String
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Name_TX 
    'DataType:	System.String
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Warehouse_Name_TX"

    ''' <summary>
    ''' Warehouse_Name_TX filters have the same rules as the other text columns: blank input is
    ''' ignored and any other input is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As System.String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes are matched exactly and case-sensitively. For example, "sw" matches no branch
    ''' and so adds no condition, even though the value is non-blank.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '*********************************************************************************************
    'Property:	Warehouse_Name_TX 
    'DataType:	System.String
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of System.String))
        ' A Nothing list throws on the Count call rather than being skipped.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Warehouse_Name_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	Warehouse_Name_TX 
    'DataType:	System.String
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Warehouse_Name_TX 
    'DataType:	System.String
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Inventory_Adjust_DT"

    '*********************************************************************************************
    'Property:		Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: Equals
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_Equals(ByVal value As System.String)
        ' Only text accepted by IsDate gets through. The CType conversion on the next line uses
        ' the same current-culture parsing, so input that passes here also converts.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsDate(value)) Then Exit Sub
        ' The value is compared as a full DateTime with no truncation flag. A stored time of day
        ' therefore has to match as well, unlike the DateTrunc method below.
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    '*********************************************************************************************
    'Property:	Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: as Range
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As System.String, ByVal EndValue As System.String)
        ' Forwards to the three-argument overload with TruncDateField set to True, so the default
        ' range sets TruncDate on the criterion.
        SetWhere_Inventory_Adjust_DT_Range(StartValue, EndValue, True)
    End Sub
    '*********************************************************************************************
    'Property:	Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: as Range
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As System.String, ByVal EndValue As System.String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blankness. With a blank start, nothing is added even if
        ' EndValue holds a valid date.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' IsDate returns False for Nothing, so a missing or unparseable EndValue cannot reach the
        ' Between branch.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Q.colname = "Inventory_Adjust_DT"
            Q.value = CType(StartValue, DateTime)
            Q.Endvalue = CType(EndValue, DateTime)
            ' Both bounds were parsed above. Which bound may be larger, and whether the ends are
            ' inclusive, depends on how the query handles Between.
            Q.op = DataqueryOps.Between
            Q.TruncDate = TruncDateField
        ElseIf (IsDate(StartValue)) Then
            Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Q.colname = "Inventory_Adjust_DT"
            Q.value = CType(StartValue, DateTime)
            Q.op = DataqueryOps._Equals
            Q.TruncDate = TruncDateField
            ' The single-date branch sets the "DateTime" type tag explicitly on the criterion
            ' object.
            Q.DataType = "DateTime"
        End If

    End Sub
    '*********************************************************************************************
    'Property:	Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: Date Equals
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_DateTrunc(ByVal value As System.String)
        ' Works like Equals but always sets TruncDate to True, via a criterion object rather than
        ' AddCriteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsDate(value)) Then Exit Sub
        Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        Criteria.colname = "Inventory_Adjust_DT"
        Criteria.value = CType(value, DateTime)
        Criteria.op = DataqueryOps._Equals
        Criteria.TruncDate = True
        Criteria.DataType = "DateTime"
    End Sub
    '*********************************************************************************************
    'Property:	Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: Greater Than
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_GreaterThan(ByVal value As System.DateTime)
        ' Takes a DateTime that is already typed, so there is no parsing or blank check, and every
        ' call adds a condition.
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    '*********************************************************************************************
    'Property:	Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: Less Than
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_LessThan(ByVal value As System.DateTime)
        ' Same as GreaterThan but with LessThan. Calling both gives an open-ended window on this
        ' column.
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    '*********************************************************************************************
    'Property:	Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_IsNull()
        ' No comparison value is needed, so an empty string fills the slot alongside the
        ' "DateTime" tag.
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Inventory_Adjust_DT 
    'DataType:	System.DateTime
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Inventory_Adjust_DT_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Warehouse_ID"

    '*********************************************************************************************
    'Property:		Warehouse_ID 
    'DataType:	System.Decimal
    'Default Where Option: Equals
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As System.String)
        ' Same screening as the cost Equals method: "0" or "0.0" adds nothing, so a warehouse ID
        ' of zero cannot be selected this way.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsNumeric(value)) OrElse CType(value, System.Double) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Warehouse_ID", CType(value, System.Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    '*********************************************************************************************
    'Property:	Warehouse_ID 
    'DataType:	System.Decimal
    'Default Where Option: GreaterThan
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As System.String)
        ' Zero is accepted here, so "0" yields a greater-than-zero condition.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not (IsNumeric(value)) Then Exit Sub
        ' The original string is passed untrimmed, while Equals converts the value to Decimal
        ' first.
        m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    '*********************************************************************************************
    'Property:	Warehouse_ID 
    'DataType:	System.Decimal
    'Default Where Option: In List
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of System.String))
        ' The IDs are passed as raw strings with no IsNumeric screening, and a non-null list is
        ' required.
        If values.Count() <= 0 Then Exit Sub
        Dim Criteria As DataQueryCriteria
        Criteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Warehouse_ID"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub
    '*********************************************************************************************
    'Property:	Warehouse_ID 
    'DataType:	System.Decimal
    'Default Where Option: Is Null
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '*********************************************************************************************
    'Property:	Warehouse_ID 
    'DataType:	System.Decimal
    'Default Where Option: Is Not Null
    '*********************************************************************************************
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#End Region

End Class
