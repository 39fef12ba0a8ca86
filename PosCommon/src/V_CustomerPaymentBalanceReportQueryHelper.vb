' Turns caller-supplied filter values into criteria on the inherited query for the columns
' Cust_ID, Amnt_NR, Mod_BY, Mod_DT, Creat_BY, Creat_DT, Activ_YN and Pay_DT. The one piece of
' shared state is that inherited query, reached as m_DataQuery or MyBase.DataQuery, and every
' method writes into it. Each column gets the same family of methods for its type: numeric
' (Decimal), text (String) or date (DateTime). Blank or unparseable input leaves the query
' unchanged, so optional search fields can be passed straight through. Calls accumulate, and
' nothing here removes a criterion already added.
Imports GalriVik
Imports System
''' <summary>
''' Every public member is a Sub that adds zero or one criterion and returns nothing, so a caller
''' builds a filter by calling several methods in turn.
''' </summary>
Public Class V_CustomerPaymentBalanceReportQueryHelper : Inherits BaseQueryHelper

#Region " Where clause "
#Region "Cust_ID"


'============================================
Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)

    ' Null, empty and whitespace-only input adds no criterion. Emptiness is tested on the trimmed
    ' text, but IsNumeric and CDec then receive the untrimmed value.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
            ' A String is compared with the number 0 here, and VB evaluates that numerically. So
            ' "0", "0.00" and "000" all count as zero and add no filter, while "12" passes on.
            If value <> 0 Then
                ' CDec converts the text so the criterion carries a Decimal, matching the
                ' "Decimal" type name; for example "12.50" becomes 12.5D.
                m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)

    ' Unlike the Equals variant, zero is not skipped here: "0" adds a Cust_ID greater-than-0
    ' criterion.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
            ' The text is passed as it stands, not converted with CDec, alongside the "Decimal"
            ' type name.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))

    Dim criteria As GalriVik.DataQueryCriteria

    ' values must not be Nothing, because Count is read without a check. An empty list adds
    ' nothing. Items are not trimmed, checked for blanks or tested as numbers.
    If values.Count > 0 Then
        ' This filter is built by asking the query for a criteria object through MyBase.DataQuery
        ' and setting its column, operator and list, instead of calling AddCriteria. No data type
        ' name is set on it.
        criteria = MyBase.DataQuery.NewQueryCriteria()
        criteria.colname = "Cust_ID"
        criteria.op = DataqueryOps.InQuery
        criteria.StaticInValues = values
    End If

End Sub
'============================================
Public Sub SetWhere_Cust_ID_IsNull()

    ' Needs no input and always adds the criterion; String.Empty fills the value argument because
    ' there is nothing to compare.
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Cust_ID_IsNotNull()

    ' Like IsNull, this always adds its criterion and has no input to check.
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#Region "Amnt_NR"


'============================================
Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)

    ' Same rules as the Cust_ID Equals filter: blank, non-numeric or zero input such as "0.0" adds
    ' nothing. Among the Amnt_NR filters, only GreaterThan and the IN list accept a zero.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
            If value <> 0 Then
                ' The amount is converted with CDec, so "100" and "100.00" produce the same
                ' Decimal criterion.
                m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
            ' As with Cust_ID, the unconverted string goes through and zero is accepted, so "0"
            ' gives Amnt_NR greater than 0.
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))

    Dim criteria As GalriVik.DataQueryCriteria

    ' Same rules as the Cust_ID list filter: the list must not be Nothing, an empty list adds
    ' nothing, and items are used as given.
    If values.Count > 0 Then
        criteria = MyBase.DataQuery.NewQueryCriteria()
        criteria.colname = "Amnt_NR"
        criteria.op = DataqueryOps.InQuery
        criteria.StaticInValues = values
    End If

End Sub
'============================================
Public Sub SetWhere_Amnt_NR_IsNull()

    ' Always adds the criterion, with String.Empty standing in for the absent comparison value.
    m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Amnt_NR_IsNotNull()

    m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#Region "Mod_BY"


'============================================
Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

    ' Only the trimmed text is tested for emptiness. The untrimmed value is what gets compared, so
    ' " abc " is passed with its spaces.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' The trailing True argument appears on every pattern match here and on EqualsNoCase, and
        ' is omitted on the plain Equals method above.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' Same blank check as Contains; only the operator differs.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' Same blank check as Contains; only the operator differs.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' Identical to the Equals method except for the trailing True, the same extra argument the
        ' pattern-match methods pass.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

    ' Dispatches on a short code: "C" Contains, "E" or empty Equals, "SW" StartsWith, "EW"
    ' EndsWith, "ENC" the Equals call with True. A Nothing code compares equal to String.Empty
    ' under VB's = operator, so it also selects Equals. An unknown code such as "X" adds nothing.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            ' Branches are tested in order, so the "E" branch has already taken an empty code and
            ' only "ENC" reaches this call.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

    Dim criteria As GalriVik.DataQueryCriteria

    ' The list must not be Nothing; an empty list adds nothing, and items are neither trimmed nor
    ' deduplicated.
    If values.Count > 0 Then
        criteria = MyBase.DataQuery.NewQueryCriteria()
        criteria.colname = "Mod_BY"
        criteria.op = DataqueryOps.InQuery
        criteria.StaticInValues = values
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_BY_IsNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Mod_BY_IsNotNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#Region "Mod_DT"


'============================================
Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' IsDate guards CDate, so text that does not parse adds nothing instead of throwing.
        ' Parsing follows the current culture's date rules. No TruncDate flag is set here, unlike
        ' the DateTrunc method.
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    ' Forwards to the three-argument overload with TruncDate set to True.
    SetWhere_Mod_DT_Range(StartValue, EndValue, True)
End Sub
'============================================
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

    Dim criteria As GalriVik.DataQueryCriteria

    ' Only StartValue is tested for blanks. EndValue is checked only through IsDate, which returns
    ' False for Nothing or empty text.
    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
        ' When both values parse, one Between criterion is built from start to end. The two dates
        ' are used in the order given, with no swap or comparison.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            criteria = m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                ' TruncDate comes from the caller, and is True when reached through the
                ' two-argument overload.
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' A parseable start with a missing or unparseable end falls back to an Equals filter
            ' on the start alone. For example, ("1/5/2020", "") becomes a single-date match, not
            ' an open-ended range.
            criteria = Me.m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

    Dim criteria As GalriVik.DataQueryCriteria

    ' Produces the same criterion as the Range overload's start-only branch with TruncDate True:
    ' Equals on the parsed date, with DataType "DateTime".
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If IsDate(value) Then
            criteria = m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

    ' Takes a Date rather than a String, so there is no blank or parse check and the criterion is
    ' always added.
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

End Sub
'============================================
Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

    ' Like GreaterThan, this always adds its criterion; the caller supplies an already typed Date.
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

End Sub
'============================================
Public Sub SetWhere_Mod_DT_IsNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Mod_DT_IsNotNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#Region "Creat_BY"


'============================================
Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

    ' Creat_BY gets the same text filters as Mod_BY: blank input adds nothing, and the untrimmed
    ' value is compared.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' Pattern matches pass the trailing True, as for Mod_BY.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' Differs from the Equals method above only by the trailing True argument.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

    ' Same code table as the Mod_BY dispatcher: an empty or Nothing code gives Equals, and an
    ' unknown code adds nothing.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            ' Only "ENC" reaches this branch, because the earlier "E" branch already matched an
            ' empty code.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

    Dim criteria As GalriVik.DataQueryCriteria

    ' The list must not be Nothing; an empty list adds no criterion.
    If values.Count > 0 Then
        criteria = MyBase.DataQuery.NewQueryCriteria()
        criteria.colname = "Creat_BY"
        criteria.op = DataqueryOps.InQuery
        criteria.StaticInValues = values
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_BY_IsNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Creat_BY_IsNotNull()

    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#Region "Creat_DT"


'============================================
Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' An unparseable date adds nothing. A parsed date is compared with no TruncDate flag set.
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    ' Defaults TruncDate to True, as the Mod_DT overload does.
    SetWhere_Creat_DT_Range(StartValue, EndValue, True)
End Sub
'============================================
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

    Dim criteria As GalriVik.DataQueryCriteria

    ' The same three outcomes as the Mod_DT range: Between when both values parse, Equals on the
    ' start when only the start parses, and nothing otherwise.
    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            criteria = m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' Start-only fallback, so a range with an empty end still matches just the start date.
            criteria = Me.m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

    Dim criteria As GalriVik.DataQueryCriteria

    ' Same criterion as the Range start-only branch with TruncDate True.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If IsDate(value) Then
            criteria = m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

    ' Always added, with no validation, because the Date parameter is already typed.
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

End Sub
'============================================
Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

    ' Always added, with no validation, because the Date parameter is already typed.
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

End Sub
'============================================
Public Sub SetWhere_Creat_DT_IsNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Creat_DT_IsNotNull()

    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#Region "Activ_YN"


'============================================
Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

    ' Any nonblank text is accepted; no particular set of values is enforced.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If

End Sub
'============================================
Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

End Sub
'============================================
Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

    ' Same code table as the other dispatchers: "C", "E" or empty, "SW", "EW", "ENC". Anything
    ' else adds nothing.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

    Dim criteria As GalriVik.DataQueryCriteria

    ' The list must not be Nothing; an empty list adds no criterion.
    If values.Count > 0 Then
        criteria = MyBase.DataQuery.NewQueryCriteria()
        criteria.colname = "Activ_YN"
        criteria.op = DataqueryOps.InQuery
        criteria.StaticInValues = values
    End If

End Sub
'============================================
Public Sub SetWhere_Activ_YN_IsNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Activ_YN_IsNotNull()

    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#Region "Pay_DT"


'============================================
Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' An unparseable date adds nothing, and no TruncDate flag is set.
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    ' Forwards with TruncDate True.
    SetWhere_Pay_DT_Range(StartValue, EndValue, True)
End Sub
'============================================
Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

    Dim criteria As GalriVik.DataQueryCriteria

    ' Between when both values parse. If only the start parses, the result is Equals on it. A
    ' blank or unparseable start adds nothing, even when EndValue is a valid date.
    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            criteria = m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Pay_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            criteria = Me.m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Pay_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)

    Dim criteria As GalriVik.DataQueryCriteria

    ' Equals on the parsed Pay_DT with TruncDate True, the same as the Range start-only branch
    ' under the default flag.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        If IsDate(value) Then
            criteria = m_DataQuery.NewQueryCriteria()
            With criteria
                .colname = "Pay_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End If

End Sub
'============================================
Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As Date)

    ' Always added, with no blank or parse check.
    m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

End Sub
'============================================
Public Sub SetWhere_Pay_DT_LessThan(ByVal value As Date)

    ' Always added. Pairing it with GreaterThan gives open bounds on each side, unlike the Between
    ' criterion.
    m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

End Sub
'============================================
Public Sub SetWhere_Pay_DT_IsNull()

    m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

End Sub
'============================================
Public Sub SetWhere_Pay_DT_IsNotNull()

    ' Always adds the criterion, with String.Empty as the value placeholder.
    m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

End Sub
#End Region
#End Region


End Class
