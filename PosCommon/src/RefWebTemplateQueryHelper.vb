Imports GalriVik

''' <summary>
''' Builds WHERE criteria for the Ref_Web_Template table on the query held by the base class. Each
''' setter adds one condition. Setters given blank or unparseable input add nothing, so a search
''' form can pass every field and only the filled ones narrow the result.
''' </summary>
Public Class RefWebTemplateQueryHelper
    Inherits BaseQueryHelper

#Region "Select default WHERE clause gen"

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Ref_Web_Template_ID = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Ref_Web_Template_ID = "value")</remarks>
    Public Sub SetWhere_Ref_Web_Template_ID_Equals(ByVal value As String)
        ' Blank, non-numeric and zero ids are all ignored. Both "0" and "0.00" give CDbl = 0, so
        ' no criterion is added. IsNumeric and CDec follow the current culture. A number that
        ' passes IsNumeric but lies outside the Decimal range, such as "1e30", makes CDec throw
        ' OverflowException rather than return.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Return
        End If
        ' The id is converted to Decimal here to match the "Decimal" type tag passed with it.
        m_DataQuery.AddCriteria("Ref_Web_Template_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Ref_Web_Template_ID > "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Ref_Web_Template_ID > "value")</remarks>
    Public Sub SetWhere_Ref_Web_Template_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals setter, zero is accepted here, so "0" adds Ref_Web_Template_ID > 0.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value)) Then
            Return
        End If
        ' The value goes in as the trimmed-check string, not converted with CDec, while still
        ' tagged "Decimal".
        m_DataQuery.AddCriteria("Ref_Web_Template_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set IN clause for Ref_Web_Template_ID
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Web_Template_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds no IN criterion rather than an always-false IN (). A Nothing list
        ' throws NullReferenceException on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Web_Template_ID"
            qc.op = DataqueryOps.InQuery
            ' The caller's list object is assigned, not a copy made here. Changing the list after
            ' this call changes what the criterion refers to.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Ref_Web_Template_ID IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Ref_Web_Template_ID IS NULL)</remarks>
    Public Sub SetWhere_Ref_Web_Template_ID_IsNull()
        ' IS NULL takes no operand, so String.Empty only fills the value argument. The "Decimal"
        ' tag keeps the column's type consistent with the other id setters.
        m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Ref_Web_Template_ID IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Ref_Web_Template_ID IS NOT NULL)</remarks>
    Public Sub SetWhere_Ref_Web_Template_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Name_TX = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Name_TX = "value")</remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only input counts as blank. The untrimmed value is what gets compared, so
        ' leading or trailing spaces stay part of the match.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Case-sensitive equals. The NoCase argument is left at its default, unlike EqualsNoCase
        ' below.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Name_TX LIKE "%value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Name_TX LIKE "%value%")</remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' The trailing True is the NoCase flag, as in EqualsNoCase. All LIKE-style setters here
        ' are case-insensitive, while plain Equals is not.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Name_TX LIKE "value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Name_TX LIKE "value%")</remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Case-insensitive prefix match, with NoCase set to True.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Name_TX LIKE "%value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Name_TX LIKE "%value")</remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Case-insensitive suffix match, with NoCase set to True.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Name_TX = "Value")
    ''' with the NoCase set to true
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Name_TX = "Value")
    ''' with the NoCase set to true</remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Same operator as Equals. Only the NoCase flag differs.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values:
    ''' C = Contains
    ''' E = Equals
    ''' SW = StartsWith
    ''' EW = EndsWith
    ''' ENC = Equals, No Case
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <param name="QueryOption">see remarks</param>
    ''' <remarks> sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values: 
    ''' C = Contains 
    ''' E = Equals 
    ''' SW = StartsWith 
    ''' EW = EndsWith
    ''' ENC = Equals, No Case</remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before QueryOption is looked at, so the code is never checked for
        ' blank input.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set IN clause for Name_TX
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds no filter. A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Name_TX"
            qc.op = DataqueryOps.InQuery
            ' The caller's list object is assigned, not a copy made here.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Name_TX IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Name_TX IS NULL)</remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        ' IS NULL has no operand, so String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Name_TX IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Name_TX IS NOT NULL)</remarks>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Creat_DT = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Creat_DT = "value")</remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Non-date strings are skipped, so CDate cannot throw on this path. Parsing uses the
        ' current culture, so "03/04/2020" can mean March 4 or April 3 depending on it.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value)) Then
            Return
        End If
        ' Same rules as Creat_DT: a parseable date string is required, and parsing depends on the
        ' current culture.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause for a range of values
    ''' (WHERE Creat_DT >= #StartValue# AND Creat_DT &lt;= #EndValue#) Default TruncDate is true
    ''' </summary>
    ''' <param name="StartValue">range start value</param>
    ''' <param name="EndValue">range end value</param>
    ''' <remarks>sets the default where clause for a range of values
    ''' (WHERE Creat_DT >= #StartValue# AND Creat_DT &lt;= #EndValue#) Default TruncDate is true</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause for a range of values
    ''' (WHERE Creat_DT >= #StartValue# AND Creat_DT &lt;= #EndValue#)
    ''' </summary>
    ''' <param name="StartValue">range start value</param>
    ''' <param name="EndValue">range end value</param>
    ''' <param name="TruncDateField">controls the setting of the truncateDate in the Query. This allows for the use of indexes on running querys</param>
    ''' <remarks>sets the default where clause for a range of values
    ''' (WHERE Creat_DT >= #StartValue# AND Creat_DT &lt;= #EndValue#)</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start value decides whether anything is added. With a blank start, nothing is added
        ' even when EndValue is a valid date.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both ends must parse as dates to form a range. IsDate returns False for Nothing, so
            ' a Nothing EndValue simply drops to the single-date branch below.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' TruncDateField is passed through unchanged. The two-argument overload always
                ' supplies True.
                qc.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' sets the default where clause for a ce_value only
    ''' (WHERE Creat_DT = #StartValue#)
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Creat_DT = #StartValue#)</remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Blank or unparseable dates add nothing. CDate below is only reached for strings IsDate
        ' accepts, using the current culture's date format.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value)) Then
            Return
        End If
        Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        qc.colname = "Creat_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        ' TruncDate is fixed to True here, unlike the Range overload where the caller chooses it.
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' sets the default where clause for greater than
    ''' (WHERE Creat_DT > #value#)
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause for greater than
    ''' (WHERE Creat_DT > #value#)</remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' A Date cannot be Nothing, so there is no guard. An unset Date arrives as Date.MinValue
        ' and is still added as a criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' sets the default where clause for less than
    ''' (WHERE Creat_DT &lt; #value#)
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause for less than
    ''' (WHERE Creat_DT &lt; #value#)</remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' No guard, as with GreaterThan. Date.MinValue from an unset variable is added as is.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Creat_DT IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Creat_DT IS NULL)</remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Creat_DT IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Creat_DT IS NOT NULL)</remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Creat_BY = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Creat_BY = "value")</remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Case-sensitive, and surrounding spaces in value are kept.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Creat_BY LIKE "%value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Creat_BY LIKE "%value%")</remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' NoCase is True for Contains, StartsWith and EndsWith on Creat_BY.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Creat_BY LIKE "value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Creat_BY LIKE "value%")</remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Creat_BY LIKE "%value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Creat_BY LIKE "%value")</remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Creat_BY = "Value")
    ''' with the NoCase set to true
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Creat_BY = "Value")
    ''' with the NoCase set to true</remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values:
    ''' C = Contains
    ''' E = Equals
    ''' SW = StartsWith
    ''' EW = EndsWith
    ''' ENC = Equals, No Case
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <param name="QueryOption">see remarks</param>
    ''' <remarks> sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values: 
    ''' C = Contains 
    ''' E = Equals 
    ''' SW = StartsWith 
    ''' EW = EndsWith
    ''' ENC = Equals, No Case</remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Unrecognised codes add nothing.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set IN clause for Creat_BY
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds no filter. A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Creat_BY IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Creat_BY IS NULL)</remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Creat_BY IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Creat_BY IS NOT NULL)</remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Mod_DT = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Mod_DT = "value")</remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value)) Then
            Return
        End If
        ' Non-date strings are skipped before CDate, so no conversion exception can occur here.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause for a range of values
    ''' (WHERE Mod_DT >= #StartValue# AND Mod_DT &lt;= #EndValue#) Default TruncDate is true
    ''' </summary>
    ''' <param name="StartValue">range start value</param>
    ''' <param name="EndValue">range end value</param>
    ''' <remarks>sets the default where clause for a range of values
    ''' (WHERE Mod_DT >= #StartValue# AND Mod_DT &lt;= #EndValue#) Default TruncDate is true</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause for a range of values
    ''' (WHERE Mod_DT >= #StartValue# AND Mod_DT &lt;= #EndValue#)
    ''' </summary>
    ''' <param name="StartValue">range start value</param>
    ''' <param name="EndValue">range end value</param>
    ''' <param name="TruncDateField">controls the setting of the truncateDate in the Query. This allows for the use of indexes on running querys</param>
    ''' <remarks>sets the default where clause for a range of values
    ''' (WHERE Mod_DT >= #StartValue# AND Mod_DT &lt;= #EndValue#)</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank start adds nothing, even when EndValue is valid.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' sets the default where clause for a ce_value only
    ''' (WHERE Mod_DT = #StartValue#)
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Mod_DT = #StartValue#)</remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value)) Then
            Return
        End If
        Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        qc.colname = "Mod_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        ' TruncDate is always True here, whatever the Range overload would use.
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' sets the default where clause for greater than
    ''' (WHERE Mod_DT > #value#)
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause for greater than
    ''' (WHERE Mod_DT > #value#)</remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' No guard is possible on a Date. Date.MinValue is still added.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' sets the default where clause for less than
    ''' (WHERE Mod_DT &lt; #value#)
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause for less than
    ''' (WHERE Mod_DT &lt; #value#)</remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' No guard is possible on a Date. Date.MinValue is still added.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Mod_DT IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Mod_DT IS NULL)</remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Mod_DT IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Mod_DT IS NOT NULL)</remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Mod_BY = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Mod_BY = "value")</remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Case-sensitive equals. Trim is used only for the blank test.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Mod_BY LIKE "%value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Mod_BY LIKE "%value%")</remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' NoCase is True for the LIKE-style setters on Mod_BY.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Mod_BY LIKE "value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Mod_BY LIKE "value%")</remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Mod_BY LIKE "%value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Mod_BY LIKE "%value")</remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Mod_BY = "Value")
    ''' with the NoCase set to true
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Mod_BY = "Value")
    ''' with the NoCase set to true</remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values:
    ''' C = Contains
    ''' E = Equals
    ''' SW = StartsWith
    ''' EW = EndsWith
    ''' ENC = Equals, No Case
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <param name="QueryOption">see remarks</param>
    ''' <remarks> sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values: 
    ''' C = Contains 
    ''' E = Equals 
    ''' SW = StartsWith 
    ''' EW = EndsWith
    ''' ENC = Equals, No Case</remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set IN clause for Mod_BY
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds no filter. A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Mod_BY IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Mod_BY IS NULL)</remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Mod_BY IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Mod_BY IS NOT NULL)</remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Activ_YN = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Activ_YN = "value")</remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' The flag is compared as the exact string given, case-sensitively. "y" does not match "Y"
        ' here; use EqualsNoCase for that.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Activ_YN LIKE "%value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Activ_YN LIKE "%value%")</remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' NoCase is True, so the match ignores case.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Activ_YN LIKE "value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Activ_YN LIKE "value%")</remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Activ_YN LIKE "%value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Activ_YN LIKE "%value")</remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Activ_YN = "Value")
    ''' with the NoCase set to true
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Activ_YN = "Value")
    ''' with the NoCase set to true</remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values:
    ''' C = Contains
    ''' E = Equals
    ''' SW = StartsWith
    ''' EW = EndsWith
    ''' ENC = Equals, No Case
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <param name="QueryOption">see remarks</param>
    ''' <remarks> sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values: 
    ''' C = Contains 
    ''' E = Equals 
    ''' SW = StartsWith 
    ''' EW = EndsWith
    ''' ENC = Equals, No Case</remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set IN clause for Activ_YN
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds no filter. A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Activ_YN IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Activ_YN IS NULL)</remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Activ_YN IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Activ_YN IS NOT NULL)</remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Default_YN = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Default_YN = "value")</remarks>
    Public Sub SetWhere_Default_YN_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Exact, case-sensitive comparison of the flag string. Surrounding spaces are kept.
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Default_YN LIKE "%value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Default_YN LIKE "%value%")</remarks>
    Public Sub SetWhere_Default_YN_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' NoCase is True, so the match ignores case.
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Default_YN LIKE "value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Default_YN LIKE "value%")</remarks>
    Public Sub SetWhere_Default_YN_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Default_YN LIKE "%value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Default_YN LIKE "%value")</remarks>
    Public Sub SetWhere_Default_YN_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Default_YN = "Value")
    ''' with the NoCase set to true
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Default_YN = "Value")
    ''' with the NoCase set to true</remarks>
    Public Sub SetWhere_Default_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values:
    ''' C = Contains
    ''' E = Equals
    ''' SW = StartsWith
    ''' EW = EndsWith
    ''' ENC = Equals, No Case
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <param name="QueryOption">see remarks</param>
    ''' <remarks> sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values: 
    ''' C = Contains 
    ''' E = Equals 
    ''' SW = StartsWith 
    ''' EW = EndsWith
    ''' ENC = Equals, No Case</remarks>
    Public Sub SetWhere_Default_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set IN clause for Default_YN
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds no filter. A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Default_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Default_YN IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Default_YN IS NULL)</remarks>
    Public Sub SetWhere_Default_YN_IsNull()
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Default_YN IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Default_YN IS NOT NULL)</remarks>
    Public Sub SetWhere_Default_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Ref_Web_Template_Suffix_TX = "value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Ref_Web_Template_Suffix_TX = "value")</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Case-sensitive equals on the suffix. Surrounding spaces in value are kept.
        m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Ref_Web_Template_Suffix_TX LIKE "%value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Ref_Web_Template_Suffix_TX LIKE "%value%")</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' NoCase is True for the LIKE-style suffix setters.
        m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Ref_Web_Template_Suffix_TX LIKE "value%")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Ref_Web_Template_Suffix_TX LIKE "value%")</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause with
    ''' (WHERE Ref_Web_Template_Suffix_TX LIKE "%value")
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause with
    ''' (WHERE Ref_Web_Template_Suffix_TX LIKE "%value")</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' sets the default where clause
    ''' (WHERE Ref_Web_Template_Suffix_TX = "Value")
    ''' with the NoCase set to true
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <remarks>sets the default where clause 
    ''' (WHERE Ref_Web_Template_Suffix_TX = "Value")
    ''' with the NoCase set to true</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values:
    ''' C = Contains
    ''' E = Equals
    ''' SW = StartsWith
    ''' EW = EndsWith
    ''' ENC = Equals, No Case
    ''' </summary>
    ''' <param name="value">field value</param>
    ''' <param name="QueryOption">see remarks</param>
    ''' <remarks> sets the select with the option to set the query operator with the 
    ''' codes set in the QueryOption variable. Values: 
    ''' C = Contains 
    ''' E = Equals 
    ''' SW = StartsWith 
    ''' EW = EndsWith
    ''' ENC = Equals, No Case</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set IN clause for Ref_Web_Template_Suffix_TX
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds no filter. A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Web_Template_Suffix_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' sets the default where IS NULL clause
    ''' (WHERE Ref_Web_Template_Suffix_TX IS NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NULL clause 
    ''' (WHERE Ref_Web_Template_Suffix_TX IS NULL)</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_IsNull()
        ' IS NULL has no operand, so String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' sets the default where IS NOT NULL clause
    ''' (WHERE Ref_Web_Template_Suffix_TX IS NOT NULL)
    ''' </summary>
    ''' <remarks>sets the default where IS NOT NULL clause 
    ''' (WHERE Ref_Web_Template_Suffix_TX IS NOT NULL)</remarks>
    Public Sub SetWhere_Ref_Web_Template_Suffix_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Web_Template_Suffix_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region

End Class
