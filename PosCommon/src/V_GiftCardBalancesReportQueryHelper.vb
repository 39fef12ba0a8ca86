''' <summary>
''' Builds WHERE criteria for the gift-card balances report. Each SetWhere call adds to m_DataQuery,
''' and nothing in this class removes or replaces an earlier criterion.
''' </summary>
Public Class V_GiftCardBalancesReportQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Sub New()
    End Sub
#Region "Fields For V_GiftCardBalancesReport"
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
    Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
        ' A value that is Nothing, empty or only whitespace adds no criterion, so a blank search
        ' box leaves Card_No_TX unfiltered. The trim is only for this check; the untrimmed value
        ' is what gets passed on.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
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
    Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same blank check as Equals, but with the Contains operator and the trailing True
            ' argument.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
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
    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' "Starts with" is expressed with the Like operator; there is no separate StartsWith
            ' operator in this call.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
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
    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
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
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from SetWhere_Card_No_TX_Equals only by the trailing True argument.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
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
    Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before QueryOption, so a blank value adds nothing whatever option
        ' is passed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' An option not listed here, for example "X", falls through every branch and adds no
            ' criterion without raising an error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Card_No_TX(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check and would throw
        ' NullReferenceException. An empty list adds no criterion.
        If (values.Count > 0) Then
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Card_No_TX"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Card_No_TX_IsNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_No(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Zero means "no filter": "0" or "0.00" add nothing, while "12.50" adds Amnt_NR = 12.5 as
        ' a Decimal. IsNumeric is checked before CDbl and CDec, so non-numeric text never reaches
        ' a conversion.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' QueryHelper.SetWhere_Column_Name_Greaterthan(value As String)) allows the user to specify how to query data.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        ' Unlike Equals, zero is accepted here, so "0" filters to amounts greater than zero.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Create a list of Amnt_NR(s) by passing a populated list of strings as values to check "IN".
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim dtq As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dtq.colname = "Amnt_NR"
            dtq.op = GalriVik.DataqueryOps.InQuery
            dtq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add where for query specific date with time having to match exactly (unlikely to match unless time truncation happens.)
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        ' IsDate is checked before CDate, so text that cannot be parsed adds nothing instead of
        ' throwing. Both use the current culture, and the time part must match exactly.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Add where for query date range which is inclusive of end date.  The time is set to date start for StartValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True, so the stored times are truncated for the
        ' comparison.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Add where for query date range which is inclusive of end date.  The time is set to date start for StartValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is required; EndValue may be blank, Nothing or not a date.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' A BETWEEN criterion is built only when both values parse as dates.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim dtq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dtq.colname = "Trans_DT"
                dtq.value = CDate(StartValue)
                dtq.Endvalue = CDate(EndValue)
                dtq.op = GalriVik.DataqueryOps.BETWEEN
                dtq.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim dtq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dtq.colname = "Trans_DT"
                dtq.value = CDate(StartValue)
                dtq.op = GalriVik.DataqueryOps._Equals
                dtq.TruncDate = TruncDateField
                ' DataType is set in this branch and in DateTrunc, but not in the BETWEEN branch
                ' above.
                dtq.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add where for query date range matching exactly the date without any time.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim dtq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dtq.colname = "Trans_DT"
            dtq.value = CDate(value)
            dtq.op = GalriVik.DataqueryOps._Equals
            ' TruncDate is always True here, whatever the caller wants, unlike the three-argument
            ' Range overload.
            dtq.TruncDate = True
            dtq.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' This takes a DateTime, so there is no blank or parse check and every call adds a criterion,
    ''' even with DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNull()
        ' The null checks take no input and always add a criterion.
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
