Imports GalriVik

''' <summary>
''' Each SetWhere call adds another criterion to m_DataQuery. Nothing in this class removes or
''' replaces an earlier one, so calling the same setter twice adds two criteria for that column.
''' </summary>
Public Class TaxZoneQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' The checks run left to right under AndAlso. value.Trim is reached only after Nothing is
    ''' ruled out, and CDbl only after IsNumeric has accepted the text. Moving them would let
    ''' Nothing throw NullReferenceException, or let non-numeric text reach CDbl and throw
    ''' InvalidCastException.
    ''' </summary>
    Public Sub SetWhere_Tax_Zone_ID_Equals(value As String)
        ' A value that parses to zero, such as "0", "0.00" or "-0", adds no criterion, so Equals
        ' can never filter on zero. IsNumeric and CDbl accept values beyond the Decimal range
        ' (about 7.9E+28), so "1E30" passes every test here and then CDec throws
        ' OverflowException. Parsing follows the current culture.
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso CDbl(value) <> 0.0 Then
            ' The criterion carries the converted Decimal, not the text. For example, " 12 " and
            ' "12.0" both go in as a Decimal equal to 12.
            Me.m_DataQuery.AddCriteria("Tax_Zone_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No CDbl or CDec call is made on this path. A number outside the Decimal range, such as
    ''' "1E30", therefore passes IsNumeric and is handed on as text without throwing here.
    ''' </summary>
    Public Sub SetWhere_Tax_Zone_ID_GreaterThan(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            ' Unlike Equals, zero is accepted here and the untrimmed string itself is passed with
            ' the "Decimal" type instead of a CDec result. For example, " 5" goes in as " 5".
            Me.m_DataQuery.AddCriteria("Tax_Zone_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' String.Empty stands in the value slot because the IsNull operator takes no comparison value.
    ''' "Decimal" is kept so the data type matches the other setters for this column.
    ''' </summary>
    Public Sub SetWhere_Tax_Zone_ID_IsNull()
        ' IsNull setters take no input and always add a criterion. They are the only way to match
        ' a missing value, because every other setter skips Nothing or blank input.
        Me.m_DataQuery.AddCriteria("Tax_Zone_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This uses the same checks and CDec conversion as the Tax_Zone_ID Equals setter, with only
    ''' the column name changed, so a Tax_ID of zero cannot be selected through it.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso CDbl(value) <> 0.0 Then
            Me.m_DataQuery.AddCriteria("Tax_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' IsNumeric follows the current culture. Text such as "1,000" can pass under a culture that
    ''' uses a comma for thousands, and it is then passed on with the separator still in it.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_GreaterThan(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Tax_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion, even when other Tax_ID criteria were added before. The
    ''' criteria are simply accumulated together.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Zone_ID_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso CDbl(value) <> 0.0 Then
            ' Only a value equal to zero is dropped. Negative input such as "-3" passes the test
            ' and goes in as the Decimal -3.
            Me.m_DataQuery.AddCriteria("Zone_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Zone_ID_GreaterThan(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            ' The raw string goes in here, so "7" and " 7.0" reach AddCriteria as two different
            ' texts even though they are the same number.
            Me.m_DataQuery.AddCriteria("Zone_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Zone_ID_IsNull()
        ' This adds an IsNull criterion on Zone_ID with the "Decimal" data type, the same type as
        ' the Zone_ID Equals and GreaterThan setters.
        Me.m_DataQuery.AddCriteria("Zone_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_CD_Equals(value As String)
        ' Trim is only used to reject blank input. The value is passed untrimmed, so " AB" is
        ' matched with its leading space.
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' No fifth argument is passed here. The Contains, StartsWith, EndsWith and
            ' EqualsNoCase setters for this column all pass True as the fifth argument.
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Blank text such as "   " is rejected, but surrounding spaces are kept, so a Contains value
    ''' of " A" is passed with its leading space.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_Contains(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' This applies the same blank check as Contains and passes the value as typed, with StartsWith
    ''' and the trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_StartsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This applies the same blank check and passes the value as typed, with EndsWith and the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_EndsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This differs from SetWhere_Tax_CD_Equals only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_EqualsNoCase(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' This is one entry point for every string match on Tax_CD. The value is tested for blank
    ''' before QueryOption is looked at, so a blank value adds nothing whatever option is given.
    ''' </summary>
    Public Sub SetWhere_Tax_CD(value As String, QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Options are matched as exact codes: "C", "E", "SW", "EW" and "ENC". Any other code,
            ' such as "c" or "X", falls through every branch and adds no criterion.
            If QueryOption = "C" Then
                ' For "C" this adds the same criterion as SetWhere_Tax_CD_Contains, including the
                ' trailing True.
                Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' VB string equality treats Nothing as equal to String.Empty, so a Nothing option
                ' ends here too. It gives the Equals criterion without the trailing True.
                Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' For "ENC" this adds the same criterion as SetWhere_Tax_CD_EqualsNoCase, which is
                ' Equals with the trailing True.
                Me.m_DataQuery.AddCriteria("Tax_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Tax_CD_IsNull()
        ' The "String" data type is kept for the IsNull criterion so that it matches the other
        ' Tax_CD setters.
        Me.m_DataQuery.AddCriteria("Tax_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Name_TX setters follow the Tax_CD pattern exactly: a blank check only, an untrimmed value
    ''' and no length limit.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase on Name_TX pass True as the fifth
            ' argument. Equals does not.
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is the same as Name_TX Equals except for the trailing True, which is the only thing
    ''' that tells the two apart in the AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and branch order as SetWhere_Tax_CD, so an empty or Nothing option gives
    ''' the plain EqualTo match.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' An option given in lower case, such as "sw", matches no branch, so the call adds
            ' nothing and does not raise an error.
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
        End If
    End Sub

    ''' <summary>
    ''' This is the only Name_TX setter that adds a criterion without any input, so it is the only
    ''' one that can select rows with no name.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' A rate of zero, whether written "0" or "0.000", is dropped by the zero test, so Equals
    ''' cannot select zero-rate rows. A rate of "7.5" goes in as the Decimal 7.5.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso CDbl(value) <> 0.0 Then
            Me.m_DataQuery.AddCriteria("Tax_Rate_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A "0" is accepted here, which makes this the setter that can add a GreaterThan criterion
    ''' against zero.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_GreaterThan(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Tax_Rate_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax_Rate_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The zero test drops "0", so Equals cannot select a minimum of zero. A value such as "250"
    ''' goes in as the Decimal 250.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso CDbl(value) <> 0.0 Then
            Me.m_DataQuery.AddCriteria("Min_Taxable_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text goes in unconverted, for example "250.00" as typed, together with the "Decimal"
    ''' data type.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_GreaterThan(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Min_Taxable_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Min_Taxable_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Min_Taxable_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The zero test drops "0" here too, so Equals cannot select an Accounting_Item_ID of zero.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso CDbl(value) <> 0.0 Then
            Me.m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This uses the same checks as the other GreaterThan setters. The value is only tested with
    ''' IsNumeric and is passed on as text.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This goes through AddCriteria and sets no TruncDate flag, unlike
    ''' SetWhere_Creat_DT_DateTrunc, which sets TruncDate to True for the same column and date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' IsDate gates CDate, so text that is not a date is skipped instead of making CDate throw
        ' InvalidCastException.
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            ' IsDate and CDate parse by the current culture, so a text such as "01/02/2020" can
            ' fall on different days under different settings.
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This overload always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' Callers of this overload always get truncation requested. To turn it off, they must call
        ' the three-argument form with False.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank or Nothing start adds nothing, even when EndValue is a valid date. Only the start is
    ''' checked for Nothing. IsDate returns False for Nothing, so a missing end goes to the
    ''' single-date branch.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Both ends must parse before a Between criterion is added. An end such as "abc" fails
            ' IsDate and drops to the single-date branch below, so the call does not add nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is filled in by setting fields on the object that NewQueryCriteria
                ' returns, instead of going through AddCriteria as the Equals setter does.
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    ' Start and end are used in the order given. Nothing here swaps them when the
                    ' end comes before the start.
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' This takes the caller's flag. The two-argument overload passes True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' Only this single-date branch sets DataType. The Between branch above leaves
                    ' it however NewQueryCriteria returned it.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' This builds the same criterion as SetWhere_Creat_DT_Range with no usable end date, except
    ''' that TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        ' The checks match SetWhere_Creat_DT_Equals, so text that is blank, Nothing or not a date
        ' adds nothing.
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                ' TruncDate is fixed at True here, whereas the range overloads take it from
                ' TruncDateField.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' There is no validation here. DateTime cannot be Nothing, so an unset argument arrives as
    ''' DateTime.MinValue and is added as it stands.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        ' Because the parameter is already a DateTime, no culture-based parsing happens on this
        ' path.
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' This adds an IsNull criterion with the "DateTime" data type, and it always adds one
        ' because it takes no input.
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_BY setters repeat the string pattern: a blank check, an untrimmed value, and True as
    ''' the fifth argument except on plain Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds Contains on Creat_BY with the value exactly as passed, including any
            ' surrounding spaces.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds StartsWith on Creat_BY, with the value as passed and the trailing True.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds EndsWith on Creat_BY, with the value as passed and the trailing True.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds Equals with the trailing True, the same criterion that option "ENC"
            ' produces in SetWhere_Creat_BY.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The option codes and branch order match SetWhere_Tax_CD. "C", "E", "SW", "EW" and
            ' "ENC" each select one criterion, and any other code adds nothing.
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
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        ' This always adds a criterion and is the only way to select rows whose Creat_BY is
        ' missing.
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' This goes through AddCriteria with no TruncDate setting, the same as the Creat_DT Equals
        ' setter. Mod_DT_DateTrunc and the range setters are the ones that set TruncDate.
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        ' This passes True for TruncDateField, the same default as the Creat_DT range overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' This follows the same rules as the Creat_DT range: a blank start adds nothing, and a missing
    ''' or bad end gives an equality on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' A valid start with a valid end gives Between. A valid start with a bad, blank or
            ' Nothing end gives an equality on the start. A start that is not a date gives
            ' nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    ' The end is converted separately from the start, so a reversed pair reaches
                    ' the criterion reversed.
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' As in the Creat_DT range, DataType is set only in this branch and not in the
                    ' Between branch.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' This sets the same fields as SetWhere_Creat_DT_DateTrunc, on Mod_DT, with TruncDate always
    ''' True and the "DateTime" data type.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' This takes a DateTime rather than text, so there is no IsDate check. An unset argument
    ''' arrives as DateTime.MinValue and is added as it stands.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' This adds an IsNull criterion on Mod_DT with the "DateTime" data type and no input.
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_BY setters mirror the Creat_BY ones on a different column, with the same checks and
    ''' arguments.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds Contains on Mod_BY with the value as passed and the trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds StartsWith on Mod_BY with the value as passed and the trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds EndsWith on Mod_BY with the value as passed and the trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds Equals with the trailing True, matching what option "ENC" gives in
            ' SetWhere_Mod_BY.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' A value that passes the blank check but has an unknown option, such as "X", leaves
            ' the query unchanged.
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
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        ' This adds an IsNull criterion on Mod_BY with the "String" data type.
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted for Activ_YN. Nothing here limits it to a fixed set of codes,
    ''' so "maybe" is added as readily as "Y".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains on a flag column uses the same call shape as the other string columns, with
            ' the trailing True.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds StartsWith on Activ_YN with the value as passed and the trailing True.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds EndsWith on Activ_YN with the value as passed and the trailing True.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This adds Equals with the trailing True, the form that option "ENC" selects below.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' For example, ("Y", "E") and ("Y", Nothing) both add a plain Equals on "Y", while
            ' ("Y", "ENC") adds Equals with the trailing True.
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
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        ' This always adds an IsNull criterion on Activ_YN and takes no input.
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
