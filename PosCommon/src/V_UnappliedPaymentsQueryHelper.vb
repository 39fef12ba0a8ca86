Imports GalriVik


'''   View/Query helper class for entity: V_UnappliedPayments
Public Class V_UnappliedPaymentsQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Adds an equality filter on Sale_DTl_ID only when the text is not Nothing, not blank, numeric
    ''' and not zero; any other input adds nothing, so zero cannot be searched for with this setter.
    ''' The order of the checks matters: the Nothing test must run before Trim, and IsNumeric before
    ''' CDbl, or bad input would throw. Valid text goes through CDec, so "42" is sent as Decimal 42,
    ''' while "0" and "0.00" are dropped. Text such as "1E30" passes IsNumeric and CDbl but is
    ''' beyond the Decimal range, so CDec raises OverflowException.
    ''' </summary>
    Public Sub SetWhere_Sale_DTl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Sale_DTl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, this one has no zero test and does not convert the text. "0"
    ''' therefore adds a greater-than-zero criterion, and " 7 " reaches AddCriteria with its spaces.
    ''' Only the Nothing, blank and IsNumeric checks stand between the caller and AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Sale_DTl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Sale_DTl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Builds an IN criterion directly through NewQueryCriteria instead of AddCriteria. It sets the
    ''' column, the operator and the list, but no DataType, so the strings in values are neither
    ''' checked as numbers nor converted. An empty list adds nothing. There is no Nothing guard, so
    ''' a Nothing list raises NullReferenceException at the Count test.
    ''' </summary>
    Public Sub SetWhere_Sale_DTl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The list setters reach NewQueryCriteria through the DataQuery member, while the
            ' single-value setters use m_DataQuery.
            With DataQuery.NewQueryCriteria()
                .colname = "Sale_DTl_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and adds the IsNULL criterion unconditionally. The empty string only fills
    ''' the value argument of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Sale_DTl_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_DTl_ID", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Works like the IsNull setter but passes IsNotNULL, again with no condition.
    ''' </summary>
    Public Sub SetWhere_Sale_DTl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DTl_ID", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Uses the same guard chain as the Sale_DTl_ID setter: Nothing, blank, non-numeric and zero
    ''' inputs add no criterion. Valid text is sent as a Decimal, so "1005" becomes 1005D.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes the caller's text rather than a Decimal, and zero is allowed, so "0" asks for Sale_ID
    ''' above zero.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The strings in values reach the IN criterion as given. The list must not be Nothing, and an
    ''' empty list adds no Sale_ID criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Sale_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' The zero test runs before conversion, so a price of "0" or "0.00" cannot be matched with
    ''' this setter. A fractional price such as "12.50" passes CDbl and is sent as Decimal 12.5.
    ''' IsNumeric, CDbl and CDec all parse with the current culture, so the decimal separator must
    ''' match that culture.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' A price bound of zero is accepted here, so "0" requests Unit_Price_NR greater than zero. The
    ''' bound stays as the caller's text.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The price strings go into StaticInValues without numeric validation, so a non-numeric entry
    ''' is not filtered out at this point.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Unit_Price_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' String setters reject only Nothing and whitespace-only input. The untrimmed value is what
    ''' gets passed, so " AB " is matched with its spaces. This plain Equals leaves out the trailing
    ''' True argument that the Contains, StartsWith, EndsWith and EqualsNoCase variants pass.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes DataqueryOps.Contains with the extra True flag. The value text is handed over
    ''' unchanged, and any pattern handling is left to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Same guard and the same True flag as Contains, but with the StartsWith operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Same guard and the same True flag as Contains, but with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from the Equals setter above only by the trailing True argument to AddCriteria; both
    ''' use the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" gives Contains, "E" or empty gives plain Equals,
    ''' "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True flag. The
    ''' value guard runs first, so a blank value adds nothing whatever the code. Any other code,
    ''' such as "X", falls through every branch and adds nothing, without raising an error.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are compared with the string = operator, which in Visual Basic treats Nothing
            ' as equal to String.Empty. A Nothing QueryOption therefore takes the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts the list without trimming or blank checks, unlike the single-value string setters,
    ''' so empty strings inside the list are passed on.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Ref_Sale_Dtl_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", "", "String", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", "", "String", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Uses the same guard as the other string setters: Nothing or whitespace-only input adds
    ''' nothing. The setter does not limit the value to any fixed set of letters.
    ''' </summary>
    Public Sub SetWhere_ERRCRT_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_ERRCRT_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_ERRCRT_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_ERRCRT_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_ERRCRT_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes as SetWhere_Ref_Sale_Dtl_CD, with the same branch order. "E",
    ''' empty and Nothing codes give plain equality, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_ERRCRT_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list reaches StaticInValues unchanged; an empty list adds no ERRCRT_YN criterion.
    ''' </summary>
    Public Sub SetWhere_ERRCRT_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "ERRCRT_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_ERRCRT_YN_IsNull()
        m_DataQuery.AddCriteria("ERRCRT_YN", "", "String", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_ERRCRT_YN_IsNotNull()
        m_DataQuery.AddCriteria("ERRCRT_YN", "", "String", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Requires text that IsDate accepts and then passes the CDate result, parsed with the current
    ''' culture's date format. Text that does not parse is ignored without an error. No TruncDate is
    ''' set here, unlike SetWhere_Sale_DTL_DT_DateTrunc, so the Date keeps whatever time part the
    ''' text gave it.
    ''' </summary>
    Public Sub SetWhere_Sale_DTL_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then m_DataQuery.AddCriteria("Sale_DTL_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Two-argument form that forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Sale_DTL_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DTL_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds the criterion directly with NewQueryCriteria instead of AddCriteria, so that it can
    ''' set Endvalue and TruncDate. A blank or Nothing StartValue adds nothing even when EndValue is
    ''' a valid date, so a range with no start cannot be expressed here.
    ''' </summary>
    Public Sub SetWhere_Sale_DTL_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both ends parse, a Between criterion gets both Date values. This branch sets no
            ' DataType, and the two ends are not swapped if Endvalue comes before value.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DTL_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DTL_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the same criterion as the single-date fallback of the Range setter, except that
    ''' TruncDate is always True whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Sale_DTL_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_DTL_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing and no guard. A Nothing argument
    ''' arrives as Date.MinValue and is passed on.
    ''' </summary>
    Public Sub SetWhere_Sale_DTL_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DTL_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Mirrors the GreaterThan setter with the LessThan operator; no TruncDate is set on this
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DTL_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DTL_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Sale_DTL_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DTL_DT", "", "DateTime", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Sale_DTL_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DTL_DT", "", "DateTime", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Numeric equality with the usual gate of non-blank, IsNumeric and non-zero. For example, "-3"
    ''' passes and is sent as Decimal -3, while "abc" is ignored.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Sends the caller's text as the bound, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The IN list is not validated as numeric; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "POS_Sale_Dtl_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Zero is rejected, so rows whose parent id is zero cannot be found with this setter.
    ''' SetWhere_Parent_POS_Sale_Dtl_ID_IsNull handles the null test instead.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Adds the greater-than bound without converting the text and without a zero test.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Sends the strings unchanged as IN values for the parent id.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Parent_POS_Sale_Dtl_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds IsNULL on the parent id with no input check.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' This column is treated as text, not as a number, so no IsNumeric or zero check applies. "0"
    ''' is therefore a valid search value here, unlike in the Decimal setters.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion with the True flag; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same code table as the other dispatchers: C, E or empty, SW, EW and ENC. A code
    ''' must match exactly as written, or nothing is added.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The sale numbers go into StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "POS_Sale_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", "", "String", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", "", "String", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Passes the value untrimmed with the plain Equals operator and no True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Adds nothing when the value is blank, even if a valid QueryOption is given. Otherwise it
    ''' follows the same branch order as the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' The list must not be Nothing; an empty list adds no Creat_BY criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Creat_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' IsDate guards CDate so that text which is not a date never throws. The parsed Date goes
    ''' through AddCriteria typed as "DateTime", with no TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True and forwards to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything is added. A valid start with a non-date EndValue gives
    ''' equality on the start, a blank start gives nothing, and two valid dates give Between.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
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
    ''' Always sets TruncDate to True, unlike SetWhere_Creat_DT_Equals, which leaves it unset.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date directly, so Date.MinValue is the bound if the caller passes Nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict LessThan on Creat_DT with no parsing step.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Mod_BY for any value that is not blank; the text is passed without
    ''' trimming.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Unknown codes fall through silently. An empty or Nothing code gives the plain Equals branch,
    ''' and "ENC" gives Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' There is no blank check inside the list, so each string in values is passed as is.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Mod_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' A date string that fails IsDate adds nothing instead of raising an error. CDate follows the
    ''' current culture.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' With two valid dates, a Between criterion is built with TruncDate taken from the caller.
    ''' With only a valid start, it falls back to DateTime equality. A start that is not a date adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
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
    ''' Equality on Mod_DT with TruncDate fixed to True and DataType set explicitly.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No guard applies; the Date value goes straight to AddCriteria as a GreaterThan bound.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Passes the flag value untrimmed; " Y" and "Y" are sent as different values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Shares its branch order with the other string dispatchers, so "E", empty and Nothing codes
    ''' all give plain equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN values pass through StaticInValues without a DataType being set.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Store_ID equality skips zero and non-numeric text; valid text is sent as a Decimal after
    ''' CDec.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero and negative bounds are accepted, and the text is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' A Nothing list throws at the Count check; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Store_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Passes the parsed Date with no TruncDate setting, so the time part of the text is kept in
    ''' the value.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both dates must pass IsDate for Between. An EndValue that does not parse turns the call into
    ''' equality on StartValue instead of raising an error.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds equality with TruncDate forced to True, the same as the Range fallback when truncation
    ''' is requested.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Date bound with no parsing; Nothing becomes Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a LessThan bound on Trans_DT without setting TruncDate.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", "", "DateTime", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", "", "DateTime", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Void_YN for any value that is not blank; the value set is not
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' A blank value adds nothing whatever the code, and an unrecognised code adds nothing whatever
    ''' the value.
    ''' </summary>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Strings are passed as given for the IN test on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Void_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Void_YN_IsNull()
        m_DataQuery.AddCriteria("Void_YN", "", "String", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", "", "String", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Cust_ID equality has the same gate as the other Decimal setters: text that is zero, blank or
    ''' non-numeric is ignored.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Allows zero and passes the caller's text as the bound.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Cust_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Payment_Dtls_NR equality rejects zero before converting; "3" is sent as Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Payment_Dtls_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Payment_Dtls_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unconverted bound; IsNumeric is the only content check.
    ''' </summary>
    Public Sub SetWhere_Payment_Dtls_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Payment_Dtls_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Payment_Dtls_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Payment_Dtls_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Payment_Dtls_NR_IsNull()
        m_DataQuery.AddCriteria("Payment_Dtls_NR", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Payment_Dtls_NR_IsNotNull()
        m_DataQuery.AddCriteria("Payment_Dtls_NR", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
    ''' <summary>
    ''' Pymt_ID equality passes the CDec result, so text beyond the Decimal range raises
    ''' OverflowException after the earlier checks pass.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Raw-text greater-than bound on Pymt_ID, with zero allowed.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The IN list is not validated; an empty list adds no Pymt_ID criterion.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Pymt_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds IsNULL on Pymt_ID unconditionally.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull()
        m_DataQuery.AddCriteria("Pymt_ID", "", "Decimal", DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("Pymt_ID", "", "Decimal", DataqueryOps.IsNotNULL)
    End Sub
End Class
