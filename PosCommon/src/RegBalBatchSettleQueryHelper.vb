''' <summary>
''' Builds filter conditions and a default sort order for a query over the Reg_Bal_Batch columns.
''' Each condition is appended to the inherited m_DataQuery object. Callers create the helper and
''' then call any number of SetWhere_ methods. Each call whose input passes its checks appends one
''' more criterion; a call that fails the checks returns silently and adds nothing, so a blank
''' search field leaves that column unfiltered. Numeric columns are tagged "Decimal", text columns
''' "String" and date columns "DateTime". Date ranges and day-truncated matches are built field by
''' field on an object from NewQueryCriteria instead of through AddCriteria.
''' </summary>
Public Class RegBalBatchSettleQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Public Sub New()
        ' The base constructor runs first, so whatever it sets up is already in place before
        ' OrderBy is overwritten below.
        MyBase.New()
        ' Results sort by Order_NR unless OrderBy is assigned again later.
        OrderBy = "Order_NR"
    End Sub
    ''' <summary>
    ''' Adds Reg_Bal_Batch_ID equal to value only when the input is not Nothing, is not blank after
    ''' trimming, is numeric and is non-zero. AndAlso short-circuits, so Trim and CDbl never run on
    ''' Nothing or on text that IsNumeric rejects. For example, "12" adds a criterion holding the
    ''' Decimal 12, while "0", "0.00" or "abc" add nothing, so zero cannot be searched for through
    ''' this method.
    ''' </summary>
    Public Overloads Sub SetWhere_Reg_Bal_Batch_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec converts the text, so the criterion stores a Decimal rather than the caller's
            ' string.
            m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the equals filter, zero is accepted here, so "0" adds a greater-than-zero test.
    ''' Nothing, blank and non-numeric text are still rejected.
    ''' </summary>
    Public Overloads Sub SetWhere_Reg_Bal_Batch_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The string itself is passed with the Decimal tag, not a CDec result. It keeps any
            ' surrounding spaces, because Trim was used only in the blank check.
            m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no checks, so every call appends an IsNull criterion with
    ''' String.Empty in the value slot.
    ''' </summary>
    Public Overloads Sub SetWhere_Reg_Bal_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same checks as the Reg_Bal_Batch_ID equals filter: "250" adds Proc_Total_NR equal to the
    ''' Decimal 250, while "0" or blank input adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Proc_Total_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Proc_Total_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative numbers both pass. For example, "-1" satisfies IsNumeric and is sent as
    ''' text with the Decimal tag.
    ''' </summary>
    Public Overloads Sub SetWhere_Proc_Total_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Proc_Total_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' No checks; each call appends the null test on Proc_Total_NR.
    ''' </summary>
    Public Overloads Sub SetWhere_Proc_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Proc_Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Skips Nothing, blank, non-numeric and zero input; otherwise it stores the Decimal from CDec,
    ''' so "7" becomes 7.
    ''' </summary>
    Public Overloads Sub SetWhere_Reg_Bal_Batch_Setup_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, including "0", and forwards it unconverted.
    ''' </summary>
    Public Overloads Sub SetWhere_Reg_Bal_Batch_Setup_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Reg_Bal_Batch_Setup_ID.
    ''' </summary>
    Public Overloads Sub SetWhere_Reg_Bal_Batch_Setup_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text filters reject only Nothing and whitespace-only input. Any other string, including one
    ''' with leading or trailing spaces, is passed exactly as given. This is the plain equality
    ''' call, without the trailing True that the Contains, StartsWith, EndsWith and EqualsNoCase
    ''' calls add.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as a fifth argument to AddCriteria, as do the StartsWith, EndsWith and
    ''' EqualsNoCase filters.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same input rule as Contains; only the operator differs.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same input rule as Contains, with the EndsWith operator.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Creat_BY_Equals except for the trailing True passed to AddCriteria;
    ''' the operator is still _Equals.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to one of the single-operator filters above. "C" selects contains,
    ''' "E" or an empty string selects plain equals, "SW" starts with, "EW" ends with, and "ENC"
    ''' equals with the True flag. Any other code adds nothing. The value check runs before the
    ''' option is looked at, so a blank value adds nothing whatever the option.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No input and no checks; every call appends the null test on Creat_BY.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate is checked before CDate, so the conversion cannot throw here. CDate parses using the
    ''' current culture's date rules, so the same text can produce different dates under different
    ''' culture settings. No truncation flag is set, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True, so the two-argument form always truncates.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The start value decides whether anything is added: a Nothing or blank start adds nothing,
    ''' even when EndValue is a valid date. When both values parse as dates, a Between criterion
    ''' carrying both ends is built. When only the start parses, including when EndValue is Nothing
    ''' or blank, the method falls back to equality on the start date. A start that fails IsDate
    ''' adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fields are set directly on the object NewQueryCriteria returns. None of the
                ' AddCriteria calls in this class pass an end value or a truncation flag.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    ' IsDate(EndValue) was checked in the same condition, so CDate cannot throw.
                    ' The ends are stored in the order given, and nothing here swaps them when
                    ' EndValue is earlier than StartValue.
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Produces the same criterion as SetWhere_Creat_DT_Range(value, Nothing), which also reaches
    ''' the single-date branch with TruncDate True. Here the truncation is fixed rather than chosen
    ''' by the caller.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing or blank check. Every call appends
    ''' the criterion, even for a default Date value.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No checks; each call appends the null test on Creat_DT.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_BY text filters follow the Creat_BY rules: only Nothing or whitespace-only input is
    ''' skipped, and the value is passed untrimmed.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the Creat_BY dispatcher. An empty or Nothing option gives plain
    ''' equality, and an unknown code adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Mod_BY.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Parses with CDate after IsDate passes and sets no truncation flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form; truncation defaults to True.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branching as the Creat_DT range. A blank start adds nothing, two valid dates give
    ''' Between, and a valid start alone gives equality on that date.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both ends and the truncation flag go onto one criterion object.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equivalent to SetWhere_Mod_DT_Range(value, Nothing), with truncation always on.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No validation; a Date argument cannot be Nothing, so the criterion is always added.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No checks; appends the null test on Mod_DT.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Numeric equality with the usual rules: "0" and blank input are ignored, and "3.5" is stored
    ''' as the Decimal 3.5.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Total_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Batch_Total_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted and the raw text is forwarded with the Decimal tag.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Total_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Batch_Total_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Batch_Total_NR.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Batch_Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Name_TX text filters: whitespace-only or Nothing input is skipped, and any other value is
    ''' sent as given.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Name_TX_Equals, plus the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "C", "E" or empty, "SW", "EW" and "ENC" select the operator. Any other option adds nothing,
    ''' and a blank value adds nothing regardless of option.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the null test on Name_TX on every call.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Url_TX text filters use the same rules: only Nothing or whitespace-only input is skipped.
    ''' </summary>
    Public Overloads Sub SetWhere_Url_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, passing the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith, passing the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Url_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith, passing the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Url_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality plus the trailing True flag; otherwise the same as SetWhere_Url_TX_Equals.
    ''' </summary>
    Public Overloads Sub SetWhere_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option dispatcher for Url_TX. An empty or Nothing option means plain equality, and
    ''' unrecognised codes add nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No checks; each call appends the null test on Url_TX.
    ''' </summary>
    Public Overloads Sub SetWhere_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Order_NR is also the default sort column set in the constructor. As with the other numeric
    ''' equals filters, "0" adds nothing and "5" adds Order_NR equal to the Decimal 5.
    ''' </summary>
    Public Overloads Sub SetWhere_Order_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Order_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0" and forwards the text unconverted.
    ''' </summary>
    Public Overloads Sub SetWhere_Order_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Order_NR.
    ''' </summary>
    Public Overloads Sub SetWhere_Order_NR_IsNull()
        m_DataQuery.AddCriteria("Order_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Desc_TX text filters skip only Nothing or whitespace-only input and keep the value
    ''' untrimmed.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True flag, unlike SetWhere_Desc_TX_Equals.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option-code mapping as the other text dispatchers; a blank value or unknown code adds
    ''' nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the null test on Desc_TX on every call.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Batch_Dt equality: IsDate gates CDate, and no truncation flag is set.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Batch_Dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Batch_Dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank start adds nothing. Two parseable dates give Between with both ends, and a parseable
    ''' start alone gives equality on that date.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Between criterion with value, Endvalue and TruncDate set on one object.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Batch_Dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Batch_Dt"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same result as SetWhere_Batch_Dt_Range(value, Nothing), with truncation fixed on.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Batch_Dt"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' A Date argument skips all parsing and checks, so every call adds the criterion.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Batch_Dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No checks; appends the null test on Batch_Dt.
    ''' </summary>
    Public Overloads Sub SetWhere_Batch_Dt_IsNull()
        m_DataQuery.AddCriteria("Batch_Dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Completed_YN is filtered as free text. Only Nothing or whitespace-only input is skipped, so
    ''' any string is sent as given.
    ''' </summary>
    Public Overloads Sub SetWhere_Completed_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Completed_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Completed_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith, with the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Completed_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus the trailing True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_Completed_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes as in the other dispatchers. An empty or Nothing option gives plain equality,
    ''' "ENC" gives equality with the True flag, and unknown codes add nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Completed_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Completed_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Completed_YN.
    ''' </summary>
    Public Overloads Sub SetWhere_Completed_YN_IsNull()
        m_DataQuery.AddCriteria("Completed_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


End Class
