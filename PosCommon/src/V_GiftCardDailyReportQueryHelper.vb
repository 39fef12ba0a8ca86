''' <summary>
''' Builds WHERE criteria for the daily gift-card payments report. Every SetWhere call adds to
''' m_DataQuery, and nothing here clears what earlier calls added.
''' </summary>
Public Class V_GiftCardDailyReportQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Sub New()
    End Sub
#Region "Fields For V_GiftCardDailyReport"
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Payment_Name_TX_Equals(ByVal value As String)
        ' A Payment_Name_TX value that is Nothing, empty or only whitespace is ignored. The check
        ' trims, but the value passed on keeps any surrounding spaces.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Payment_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same guard as Equals. It uses the Contains operator and passes the trailing True
            ' argument, as the other pattern methods do.
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Payment_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Starts-with matching goes through the Like operator.
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Payment_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Payment_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same call as SetWhere_Payment_Name_TX_Equals except for the trailing True argument.
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    '''QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 5 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' 5. "ENC" Used to query:                    "WHERE  @Column_No='VALUE'" no case
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before QueryOption is looked at, so no option can add a criterion
        ' for it.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Options other than C, E, SW, EW, ENC and empty match no branch, so the call silently
            ' adds nothing.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Payment_Name_TX(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_IN_List(ByVal values As List(Of String))
        ' Passing Nothing throws on Count; passing an empty list adds no criterion.
        If (values.Count > 0) Then
            ' This builds the criterion from NewQueryCriteria and sets its fields directly instead
            ' of calling AddCriteria.
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Payment_Name_TX"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Payment_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Payment_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Payment_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Payment_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_Equals(ByVal value As String)
        ' The value must be numeric and non-zero: "0" adds nothing, while "25" adds Amount_NR = 25
        ' as a Decimal. The numeric check comes before CDbl, so text like "abc" cannot make the
        ' conversion throw.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Amount_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_Name_Greaterthan(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_GreaterThan(ByVal value As String)
        ' There is no zero exclusion here, so "0" limits the result to amounts above zero.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Amount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Amount_NR(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IN_List(ByVal values As List(Of String))
        ' values is read without a Nothing check; callers must pass a list, and an empty list is
        ' ignored.
        If (values.Count > 0) Then
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Amount_NR"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Amount_NR_IsNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add where for query specific date with time having to match exactly (unlikely to match unless time truncation happens.)
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so unparsable text is skipped rather than thrown on. Parsing
        ' follows the current culture, and a stored time must match exactly.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Add where for query date range which is inclusive of end date.  The time is set to date start for StartValue.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The short form always passes True for truncation.
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Add where for query date range which is inclusive of end date.  The time is set to date start for StartValue.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' StartValue decides whether anything is added; EndValue is optional.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' With two valid dates, one BETWEEN criterion covers the whole span.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim dtq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dtq.colname = "Pay_DT"
                dtq.value = CDate(StartValue)
                dtq.Endvalue = CDate(EndValue)
                dtq.op = GalriVik.DataqueryOps.BETWEEN
                dtq.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim dtq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dtq.colname = "Pay_DT"
                dtq.value = CDate(StartValue)
                dtq.op = GalriVik.DataqueryOps._Equals
                dtq.TruncDate = TruncDateField
                ' Only this branch and DateTrunc set DataType to "DateTime"; the BETWEEN branch
                ' does not set it.
                dtq.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add where for query date range matching exactly the date without any time.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim dtq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dtq.colname = "Pay_DT"
            dtq.value = CDate(value)
            dtq.op = GalriVik.DataqueryOps._Equals
            ' Truncation cannot be turned off here, unlike the Range overload that takes
            ' TruncDateField.
            dtq.TruncDate = True
            dtq.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' A DateTime argument means no validation step, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Pay_DT_IsNull()
        ' IsNull and IsNotNull need no input and always add their criterion.
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' A Ref_Sale_Pay_CD that is Nothing or only whitespace adds nothing. The value is compared
        ' exactly and is not trimmed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains, with the same trailing True argument that the other pattern methods pass.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' StartsWith is carried by the Like operator.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 4 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' </summary>
    ''' <param name="value">String value to query</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True argument sets this apart from
            ' SetWhere_Ref_Sale_Pay_CD_Equals.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    '''QueryHelper.SetWhere_Column_No with QueryHelper.SetWhere_Column_No allows the user to specify how to query data.
    ''' There are 5 ways to specify how to query:  each one uses QueryHelper.SetWhere_Column_No(value As String, QueryOption As String)
    ''' passing identifiers in and "QueryOption".
    '''   1. "C" Used to query:                   "WHERE  @Column_No LIKE '%VALUE%'"
    '''   2. "E" Used to query:                   "WHERE  @Column_No='VALUE'"
    '''   3. "SW" Used to query:                  "WHERE  @Column_No LIKE 'VALUE%'"
    '''   4. "EW" Used to query:                  "WHERE  @Column_No LIKE '%VALUE'"
    ''' 5. "ENC" Used to query:                    "WHERE  @Column_No='VALUE'" no case
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        ' The blank check happens before any option is examined.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' An option that is not recognised leaves the query unchanged.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Ref_Sale_Pay_CD(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As List(Of String))
        ' values must be non-Nothing because Count is read directly; zero entries add nothing.
        If (values.Count > 0) Then
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Ref_Sale_Pay_CD"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Store_ID is filtered as a Decimal, and zero is treated as no filter. For example, "0"
        ' adds nothing, while "3" adds Store_ID = 3.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No_Name_Greaterthan(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' Zero is allowed, so "0" gives Store_ID greater than zero.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Store_ID(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list is skipped.
        If (values.Count > 0) Then
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Store_ID"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        ' The value must be numeric and non-zero. "0" adds nothing, while "2" adds Reg_Num_NR = 2
        ' as a Decimal.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_Name_Greaterthan(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        ' Zero passes this guard, unlike the Equals method.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Reg_Num_NR(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check; an empty list adds no criterion.
        If (values.Count > 0) Then
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Reg_Num_NR"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        ' Users_UserID is compared as a Decimal, and a zero id is ignored. "0" adds nothing, while
        ' "7" adds Users_UserID = 7.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_Name_Greaterthan(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        ' Zero is accepted, so "0" selects ids above zero.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Users_UserID(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
        ' Callers must not pass Nothing, because Count is read unguarded; an empty list is
        ' ignored.
        If (values.Count > 0) Then
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Users_UserID"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
