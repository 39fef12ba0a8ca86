' Builds filter criteria for tax records on the query object m_DataQuery, with one public method
' per column and comparison: equality, greater-than, text matching, date range and null check.
' Each method screens its string argument, converts it to Decimal or Date where the column type
' calls for it, and then appends a criterion, either through AddCriteria or by filling in the
' object returned by NewQueryCriteria. Blank, non-numeric or non-date input adds nothing and
' raises nothing, so callers can pass raw form fields straight through. Criteria build up on the
' same m_DataQuery across calls, and no method here removes or replaces one.
Imports GalriVik
Public Class TaxQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Adds an exact match on Tax_ID. For example, "12" adds 12D, while "abc", "0" and "0.00" are
    ''' all dropped, so a zero ID can never be searched for through this method.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' OrElse matters here: CDbl runs only after IsNumeric has accepted the string, so
        ' non-numeric text never reaches a conversion that would throw.
        If (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then Exit Sub
        ' The criterion carries the Decimal produced by CDec, not the caller's text.
        Me.m_DataQuery.AddCriteria("Tax_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero passes the checks here, so "0" adds a Tax_ID greater-than-zero
    ''' criterion. The original string, not a converted number, is handed to AddCriteria along with
    ''' the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsNumeric(value)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Takes no input and adds the null test on Tax_ID. String.Empty fills the value argument, as
    ''' it does in every IsNull method in this class.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text columns get no type check. Any non-blank string is stored as given, surrounding spaces
    ''' included, because Trim is used only for the blank test.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The Contains, StartsWith, EndsWith and EqualsNoCase methods all pass True as the last
    ''' AddCriteria argument. The plain Equals methods leave it off, and that flag is the only
    ''' difference between Tax_CD_Equals and Tax_CD_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Tax_CD_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Tax_CD_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Tax_CD_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Picks the comparison from a short code: "C" for contains, "E" for exact, "SW" for starts
    ''' with, "EW" for ends with, and "ENC" for equals with the True flag. Any other code, such as
    ''' "X" or a code padded with spaces, adds nothing at all.
    ''' </summary>
    Public Sub SetWhere_Tax_CD(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Null test on Tax_CD, which needs no argument.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Tax_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Name_TX methods mirror the Tax_CD set one for one, and only the column name differs.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same dispatch as SetWhere_Tax_CD: an empty or missing code gives the exact match
    ''' without the True flag, and unknown codes are ignored.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Follows the same rules as Tax_ID: numeric, non-zero text is converted to Decimal, so a rate
    ''' of "0" cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_Rate_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Here "0" is accepted, so passing it adds a rate greater-than-zero filter, and the string
    ''' goes through unconverted.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsNumeric(value)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Tax_Rate_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Tax_Rate_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate parse according to the current culture's date settings, so the same text
    ''' can be read as different days on differently configured machines. The full DateTime, time
    ''' part included, goes into an equality criterion with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsDate(value)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Shortcut that turns TruncDate on. Use the three-argument form to compare full timestamps.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' There are three outcomes. If both strings are dates, the result is a Between criterion from
    ''' start to end. If only the start is a date, the result is an equality on the start alone, and
    ''' the end is ignored. If the start is blank or not a date, nothing is added, even when the end
    ''' is valid. A Nothing end counts as not a date, since IsDate(Nothing) is False.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub
        If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
            ' The criterion is filled field by field on the object from NewQueryCriteria. Endvalue
            ' and TruncDate are fields that none of the AddCriteria calls in this class supply.
            With Me.m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                ' Start and end are stored exactly as parsed, with no check on which comes first.
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
            Exit Sub
        ElseIf (IsDate(StartValue)) Then
            With Me.m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same as the single-date branch of SetWhere_Creat_DT_Range with TruncDate fixed at True, but
    ''' with its own blank and IsDate guards.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsDate(value)) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria()
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than text, so there is no parsing or blank check. Whatever value is
    ''' passed, including DateTime.MinValue, is compared as given.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT, with String.Empty in the value argument.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_BY uses the same text-matching set as Tax_CD, with no validation beyond the blank
    ''' test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same code table and empty-code behaviour as SetWhere_Tax_CD. Unrecognised codes add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Applies the same culture-dependent parsing as SetWhere_Creat_DT_Equals, here to Mod_DT, and
    ''' keeps the time part.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsDate(value)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Defaults TruncDate to True, as the Creat_DT shortcut does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors the Creat_DT range logic on Mod_DT: Between when both strings parse, equality on the
    ''' start when only the start parses, and nothing when the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub
        If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
            With Me.m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
            Exit Sub
        ElseIf (IsDate(StartValue)) Then
            With Me.m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a date-only equality on Mod_DT by forcing TruncDate to True. Input that is not a date
    ''' is silently ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsDate(value)) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria()
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' As with Creat_DT, the DateTime is used without validation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_BY repeats the Creat_BY text methods on the other audit column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' The dispatch matches SetWhere_Creat_BY: "C", "E" or empty, "SW", "EW", "ENC". Any other code
    ''' is dropped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is treated as free text. Nothing restricts the value to particular letters, and the
    ''' value is passed exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Follows the same code table as the other text columns, so an empty code gives the plain
    ''' exact match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN, with String.Empty in the value argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Accounting_Item_ID follows the numeric rules of Tax_ID: non-numeric and zero inputs are
    ''' dropped, and other numbers are sent as Decimal.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero and negative numbers both pass here, and the text is sent as typed rather than
    ''' converted.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsNumeric(value)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' For example, "0" is dropped by the zero check below, while "25.5" adds an equality on 25.5D.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Min_Taxable_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Same greater-than handling as the other numeric columns: any numeric string, zero included,
    ''' is passed through unconverted.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If (Not IsNumeric(value)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Min_Taxable_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Null test on Min_Taxable_NR, with String.Empty in the value argument like the other IsNull
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Min_Taxable_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
End Class
