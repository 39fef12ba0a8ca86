' Builds filter criteria for one query over batch deposit records, one criterion per call, on the
' inherited m_DataQuery, and sets the default sort to Order_NR. Numeric columns get Equals,
' GreaterThan and IsNull methods; text columns add Contains, StartsWith, EndsWith, a no-case
' Equals and a dispatcher that takes an option code; date columns add Range and DateTrunc. Most
' methods skip blank or unparsable input, so a caller can pass raw form values and an empty box
' adds no filter. Calls add up: each successful call appends one more criterion, and nothing here
' removes or replaces one.
Imports GalriVik

''' <summary>
''' Each method adds to the same inherited m_DataQuery, so one instance describes one query, and
''' calls made in any order accumulate on it.
''' </summary>
Public Class RegBalBatchDepositQueryHelper
    Inherits BaseQueryHelper


#Region "Constructors"

    Public Sub New()
        ' Sets the inherited sort column, so results come back by Order_NR unless a caller assigns
        ' OrderBy again.
        OrderBy = "Order_NR"

    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Adds an exact match on the column only when the text is non-blank, numeric and not zero. A
    ''' zero therefore means "no filter" rather than "ID equals 0".
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            ' The comparison with 0 converts the string to a number, so "0", "0.0" and " 0 " all
            ' count as zero and are skipped. "12" passes both tests and becomes the Decimal 12
            ' through CDec.
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Unlike Equals, this has no zero check: "0" adds "greater than 0". The raw string is passed
    ''' with the Decimal type label, not a CDec result.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Takes no input and adds the null test unconditionally. Calling it twice adds two identical
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Same rules as the other numeric Equals methods: blank, non-numeric or zero input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Proc_Total_NR_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            ' For example, "5" adds Proc_Total_NR = 5, while "0" or "abc" leaves the query
            ' unchanged.
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Proc_Total_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Accepts zero and negative values, since only IsNumeric is checked. "-1" adds "greater than
    ''' -1".
    ''' </summary>
    Public Sub SetWhere_Proc_Total_NR_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Proc_Total_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Unconditional; no input check applies.
    ''' </summary>
    Public Sub SetWhere_Proc_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Proc_Total_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Zero is treated as "no filter", as in the other ID Equals methods.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Only the numeric test guards this; the value goes to AddCriteria as the original string.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Adds the null test for this ID on every call.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Case-sensitive exact match, because no fifth argument is passed. The blank check uses a
    ''' trimmed copy, but the untrimmed value is what gets matched, so " abc" keeps its leading
    ''' space.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' The trailing True is the same flag that separates EqualsNoCase from Equals, and it is set on
    ''' every partial-match method here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub


    ''' <summary>
    ''' Prefix match on Creat_BY with the flag set; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Suffix match on Creat_BY with the flag set; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Same operator as Equals. Only the trailing True differs.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub


    ''' <summary>
    ''' Maps an option code to one of the fixed methods: C contains, E or empty exact, SW
    ''' starts-with, EW ends-with, ENC equals with the flag. Any other code, or a Nothing code other
    ''' than an empty string, adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds the null test on every call, with no input check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Adds an exact date match when IsDate accepts the text. No truncation is set, so any time
    ''' part in the value takes part in the comparison.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Short form that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' StartValue is required. EndValue only decides between a Between criterion and a single-date
    ''' Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then

            ' EndValue gets no blank check of its own: if it is Nothing, empty or unparsable,
            ' IsDate is False and control falls to the single-date branch. For example, ("1/5",
            ' "") filters on that one day.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fills in the criteria object that NewQueryCriteria returns, rather than going
                ' through AddCriteria. This is how the truncate flag and the end value get set.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If
    End Sub


    ''' <summary>
    ''' Same result as the Range fallback with TruncDateField True: an Equals on Creat_DT with
    ''' truncation always on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True   'used to haft be to truncate the field, not the query field
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' Takes a Date, so there is no parsing or blank check. A Nothing argument arrives as
    ''' Date.MinValue and adds "greater than" that value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Unconditional null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Case-sensitive exact match on Mod_BY. The value is matched untrimmed, but whitespace-only
    ''' input is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' Partial match with the flag set, as in the Creat_BY methods.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub


    ''' <summary>
    ''' Prefix match on Mod_BY with the flag set.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Suffix match on Mod_BY with the flag set.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Equals plus the trailing flag; otherwise identical to SetWhere_Mod_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Creat_BY. Unknown codes silently add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Exact date match with no truncation. An unparsable string is ignored rather than raising.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Defaults to truncating the field.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Two parseable dates give Between; a parseable start alone gives Equals. A blank or
    ''' unparsable start adds nothing, even if EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then

            ' The Between criterion gets no DataType, while the single-date branch below sets
            ' "DateTime".
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If
    End Sub


    ''' <summary>
    ''' Always truncates, unlike Range, whose truncation the caller can turn off.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True   'used to haft be to truncate the field, not the query field
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' The Date parameter bypasses IsDate and the blank check, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Unconditional null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Zero, blank or non-numeric input adds no Batch_Total_NR filter.
    ''' </summary>
    Public Sub SetWhere_Batch_Total_NR_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            ' A value such as "0.00" converts to 0 in this comparison and is skipped.
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Batch_Total_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' No zero check here, so "0" adds "greater than 0".
    ''' </summary>
    Public Sub SetWhere_Batch_Total_NR_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Batch_Total_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_Batch_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Batch_Total_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Case-sensitive exact match on Name_TX; the blank check uses a trimmed copy only.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' Substring match with the flag set; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub


    ''' <summary>
    ''' Prefix match on Name_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Suffix match on Name_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Equals with the trailing flag, the variant that ENC selects in the dispatcher below.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub


    ''' <summary>
    ''' Dispatches on C, E, SW, EW or ENC. An empty code means plain Equals, and any other code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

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
        End If
    End Sub


    ''' <summary>
    ''' Adds the null test on Name_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Case-sensitive exact match on Url_TX; the value is matched untrimmed.
    ''' </summary>
    Public Sub SetWhere_Url_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' Substring match on Url_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Url_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub


    ''' <summary>
    ''' Prefix match on Url_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Url_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Suffix match on Url_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Url_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Same operator as Equals, with the trailing flag added.
    ''' </summary>
    Public Sub SetWhere_Url_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub


    ''' <summary>
    ''' Same option mapping as the other text dispatchers; unrecognized codes are ignored.
    ''' </summary>
    Public Sub SetWhere_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Filters on the default sort column. Zero, blank and non-numeric input are all skipped.
    ''' </summary>
    Public Sub SetWhere_Order_NR_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Order_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Only IsNumeric guards this, so "0" and negatives are accepted.
    ''' </summary>
    Public Sub SetWhere_Order_NR_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Order_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Adds the null test on Order_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Order_NR_IsNull()
        m_DataQuery.AddCriteria("Order_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Case-sensitive exact match on Desc_TX; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' Substring match on Desc_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub


    ''' <summary>
    ''' Prefix match on Desc_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Suffix match on Desc_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Equals plus the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub


    ''' <summary>
    ''' An empty QueryOption takes the E branch, and the ENC branch's empty test is never reached.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional null test on Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Exact Batch_Dt match without truncation, added only when the text parses as a date.
    ''' </summary>
    Public Sub SetWhere_Batch_Dt_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsDate(value) Then
                m_DataQuery.AddCriteria("Batch_Dt", CDate(value), "DateTime", DataqueryOps._Equals)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Always passes True, so the field is truncated.
    ''' </summary>
    Public Sub SetWhere_Batch_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Batch_Dt_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Between when both ends parse, otherwise Equals on the start date. Nothing is added when the
    ''' start is blank or does not parse.
    ''' </summary>
    Public Sub SetWhere_Batch_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then

            ' Both strings are converted with CDate after IsDate has accepted them, so the
            ' conversion here does not fail.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Batch_Dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Batch_Dt"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If
    End Sub


    ''' <summary>
    ''' Equivalent to the Range fallback with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_Batch_Dt_DateTrunc(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Batch_Dt"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True   'used to haft be to truncate the field, not the query field
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' No parse or blank check; a Nothing argument becomes Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Batch_Dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Batch_Dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Adds the null test on Batch_Dt on every call.
    ''' </summary>
    Public Sub SetWhere_Batch_Dt_IsNull()
        m_DataQuery.AddCriteria("Batch_Dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Case-sensitive exact match on Completed_YN. A lower-case value differs from an upper-case
    ''' one unless EqualsNoCase is used.
    ''' </summary>
    Public Sub SetWhere_Completed_YN_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' Substring match with the flag set.
    ''' </summary>
    Public Sub SetWhere_Completed_YN_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub


    ''' <summary>
    ''' Prefix match on Completed_YN with the flag set.
    ''' </summary>
    Public Sub SetWhere_Completed_YN_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Suffix match on Completed_YN with the flag set.
    ''' </summary>
    Public Sub SetWhere_Completed_YN_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Exact match with the trailing flag, as chosen by ENC below.
    ''' </summary>
    Public Sub SetWhere_Completed_YN_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub


    ''' <summary>
    ''' Same option-code mapping as the other text columns; empty means plain Equals.
    ''' </summary>
    Public Sub SetWhere_Completed_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_Completed_YN_IsNull()
        m_DataQuery.AddCriteria("Completed_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' A zero ID is treated as "no filter" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Source_Accounting_Account_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Source_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Accepts any numeric text, zero included, and passes it on as a string.
    ''' </summary>
    Public Sub SetWhere_Source_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Source_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Source_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Blank, non-numeric or zero input is skipped, as in the other ID Equals methods.
    ''' </summary>
    Public Sub SetWhere_Dest_Accounting_Account_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Dest_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Only IsNumeric guards this; "0" adds "greater than 0".
    ''' </summary>
    Public Sub SetWhere_Dest_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Dest_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Unconditional null test on Dest_Accounting_Account_ID.
    ''' </summary>
    Public Sub SetWhere_Dest_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Dest_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "SetWhere"

    ''' <summary>
    ''' Adds Vendor_ID equals the CDec value. "7" gives 7, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If


    End Sub


    ''' <summary>
    ''' No zero check; the raw string is passed with the Decimal label.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Adds the null test on Vendor_ID on every call, with no input check.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region


End Class
