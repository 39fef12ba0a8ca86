''' <summary>
''' Builds query criteria for a view whose columns include Pymt_ID, Sale_ID, Cust_ID, Pay_DT and a
''' set of text codes, one column and one operator per public method. Every method appends to the
''' query object inherited from GalriVik.BaseQueryHelper. It does this either through
''' m_DataQuery.AddCriteria with a column name, a value, a type tag ("Decimal", "String", "DateTime"
''' or "Byte()") and an operator, or by filling in the object that NewQueryCriteria returns. Most
''' inputs arrive as strings: blank ones are ignored, and numbers and dates are vetted with
''' IsNumeric and IsDate. Input that fails those checks is dropped silently, so the caller gets no
''' signal that a filter was skipped. The methods share no state beyond the inherited query. They
''' can be called in any order and repeatedly, and nothing here removes or replaces a criterion once
''' added.
''' </summary>
Public Class V_CustomerPymtQueryHelper
    Inherits GalriVik.BaseQueryHelper


#Region "generated PropSetter"



    ''' <summary>
    ''' Adds an equality filter on Pymt_ID from text. The string must parse as a number and must not
    ''' be zero; otherwise the method returns with the query untouched and no error, so a caller
    ''' cannot tell whether a filter was added.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
        ' Nothing, "" and whitespace-only strings such as "   " all end the method here. Trim is
        ' used only for this test; the original, untrimmed string is what goes on to the numeric
        ' checks.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' Zero doubles as "no filter": "0" and "0.00" give CDbl 0 and are skipped, so Pymt_ID = 0
        ' cannot be requested through this method, while "-4" or "17.5" pass. AndAlso keeps CDbl
        ' from ever seeing a string that IsNumeric rejected, such as "abc".
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec converts before the call, so "007" arrives as the Decimal 7. A numeric string
            ' beyond the Decimal range, such as "1E30", passes both checks above but makes CDec
            ' raise OverflowException here instead of being skipped.
            m_DataQuery.AddCriteria("Pymt_ID",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a greater-than filter on Pymt_ID. Unlike the Equals method there is no zero test, so
    ''' "0" yields Pymt_ID &gt; 0 and negative bounds are accepted too.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            ' The string itself is handed over with the "Decimal" tag, not a converted number; the
            ' Equals method converts with CDec first, this one relies on the IsNumeric check
            ' alone.
            m_DataQuery.AddCriteria("Pymt_ID",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN filter on Pymt_ID from a list of strings. An empty list adds nothing. A Nothing
    ''' list is not tested before values.Count is read, so it raises NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        ' Goes through the DataQuery member rather than the m_DataQuery field the other methods
        ' use. It fills in the returned criterion field by field; no AddCriteria call is made and
        ' no data type tag is set.
        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Pymt_ID"
        qc.op = GalriVik.DataqueryOps.InQuery
        ' List entries are used as they come: they are not trimmed, parsed as numbers or
        ' de-duplicated here, even though the column is tagged "Decimal" elsewhere in this class.
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Adds an IS NULL test on Pymt_ID. The operator needs no operand, so String.Empty fills the
    ''' value slot that AddCriteria takes.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull()
        m_DataQuery.AddCriteria("Pymt_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Counterpart of the IsNull method. It passes the same empty placeholder and the same
    ''' "Decimal" tag, and differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("Pymt_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Sale_ID built exactly like the Pymt_ID one: blank, non-numeric and zero
    ''' input leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' Example: "250" passes both checks and becomes the Decimal 250, while "0" and "abc" stop
        ' here and add nothing.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sale_ID",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Sale_ID. Zero and negative bounds are accepted, and the string is
    ''' passed unconverted with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Sale_ID. Only the empty case is guarded; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        ' As in every list method here, the criterion comes from DataQuery.NewQueryCriteria and is
        ' configured in place rather than passed to AddCriteria.
        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Sale_ID"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' IS NULL test on Sale_ID with an empty placeholder value; there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Cust_ID. Only a nonzero numeric string adds a filter; anything else
    ''' returns silently.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' The zero test runs on a Double while the stored value is a Decimal. So "0.000" is
        ' treated as zero and skipped, whereas "0.001" is kept and stored as the Decimal 0.001.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Cust_ID. Unlike Equals, "0" is a usable bound here.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Cust_ID from a list of strings. The count check rejects only an empty list, not
    ''' Nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Cust_ID"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' IS NULL test on Cust_ID; the String.Empty argument is a placeholder, not a value being
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Store_ID. Nothing, blank, non-numeric and zero input all return without
    ''' changing the query.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Store_ID. A value that fails IsNumeric, such as "N/A", is dropped
    ''' silently instead of raising an error.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Store_ID. The entries are neither converted nor checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Store_ID"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' IS NULL test on Store_ID, tagged "Decimal" like the other Store_ID filters.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Amnt_NR. Because zero is the skip value, an amount of exactly 0 cannot be
    ''' matched here; missing amounts are reached through the IsNull method instead.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' Example: "19.99" gives CDbl 19.99, which is not 0, so CDec 19.99 is stored with the
        ' "Decimal" tag; "-5" gives an equality on -5.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Amnt_NR. "0" gives Amnt_NR &gt; 0, a bound the Equals method would
    ''' have ignored.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Amnt_NR. Strings such as "10" and "10.00" stay distinct entries here, since
    ''' nothing normalises them.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Amnt_NR"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' IS NULL test on Amnt_NR; it needs no input, so it cannot be skipped the way the value-based
    ''' methods can.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Pay_DT from text. Only strings that IsDate accepts add a filter; all
    ''' others are dropped silently.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' CDate keeps any time part. No TruncDate flag is set on this path, unlike DateTrunc and
        ' the Range overloads, which set it explicitly.
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Pay_DT",
                                    CDate(value),
                                    "DateTime",
                                    GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form. It forwards with TruncDateField True, so callers who omit the flag always
    ''' get TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Chooses between two kinds of criterion. If both strings are dates it builds a BETWEEN
    ''' criterion; if only the start is a date it builds an equality on the start. If the start is
    ''' not a date, nothing is added even when the end is valid.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing. EndValue may be Nothing, because IsDate(Nothing)
        ' returns False and control then takes the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

        ' Example: a valid start with an end of "" or "later" fails this test and falls to the
        ' ElseIf. The result is an equality on the start date alone, not an open-ended range.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The criterion comes from the m_DataQuery field's NewQueryCriteria and is filled in
            ' through the With block; no AddCriteria call follows.
            Dim qce As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            With qce
                .colname = "Pay_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                ' The BETWEEN branch sets no DataType, whereas the single-date branch below sets
                ' "DateTime" explicitly.
                .op = GalriVik.DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            Dim qce1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            With qce1
                .colname = "Pay_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                ' TruncDateField passes through unchanged, so the two-argument overload yields
                ' TruncDate True on this path as well.
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With

        End If
    End Sub

    ''' <summary>
    ''' Equality filter on Pay_DT with TruncDate forced True. It builds the same criterion the Range
    ''' overload produces for a blank end with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Pay_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no blank or IsDate check; any value,
    ''' including DateTime.MinValue, becomes a filter.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Pay_DT",
                               value,
                               "DateTime",
                               GalriVik.DataqueryOps.GREATERTHAN)

    End Sub

    ''' <summary>
    ''' LessThan counterpart with the same absence of input checks. Calling both GreaterThan and
    ''' LessThan adds two separate criteria rather than one BETWEEN.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Pay_DT",
                               value,
                               "DateTime",
                               GalriVik.DataqueryOps.LESSTHAN)

    End Sub

    ''' <summary>
    ''' IS NULL test on Pay_DT, tagged "DateTime" with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNull()
        m_DataQuery.AddCriteria("Pay_DT",
                                  String.Empty,
                                  "DateTime",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT",
                                  String.Empty,
                                  "DateTime",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Ref_Sale_Pay_CD. It uses the four-argument AddCriteria call, the only
    ''' string form in this group without the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' The blank test trims, but the value passed on is not trimmed: " X1 " is accepted and
        ' sent with its spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Ref_Sale_Pay_CD. Like StartsWith, EndsWith and EqualsNoCase, it passes
    ''' True as a fifth argument, which the plain Equals method omits.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Ref_Sale_Pay_CD with the trailing True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Ref_Sale_Pay_CD. It follows the same guard-then-add pattern as the prefix
    ''' method, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the Equals method; the trailing True argument is the only
    ''' thing that differs between the two.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Dispatches on a short option code. "C" gives contains, "E" or empty gives the four-argument
    ''' equals, "SW" gives starts-with, "EW" gives ends-with, and "ENC" gives equals with the
    ''' trailing True. Any other code adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' Branches are tested top to bottom and the first match wins, so the order of the ElseIf
        ' chain decides which operator an ambiguous code gets.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' An empty option lands here. Because VB string equality treats Nothing as "", a
            ' QueryOption of Nothing lands here too and yields a plain equality.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches this call, since an empty option has already been taken by the
            ' "E" branch above.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Ref_Sale_Pay_CD. The strings are matched as given; there is no trailing-True
    ''' variant for lists.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Ref_Sale_Pay_CD"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Ref_Sale_Pay_CD, tagged "String"; a row with an empty code is a different
    ''' case from one with a null code.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Ref_Card_CO_CD in the four-argument form. Whitespace-only input is
    ''' ignored, while padded input is sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Ref_Card_CO_CD with the trailing True; blank input returns before the
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Ref_Card_CO_CD; same guard and same trailing True as the contains method.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Ref_Card_CO_CD, built like the prefix filter but with EndsWith.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Ref_Card_CO_CD carrying the trailing True, the variant the option code "ENC"
    ''' also produces.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Same dispatch table as the other option-based methods. For example, ("AB", "SW") adds a
    ''' starts-with criterion, while ("AB", "X") adds none.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Ref_Card_CO_CD. An empty list returns early; each entry is used verbatim.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Ref_Card_CO_CD"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Ref_Card_CO_CD with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Card_CO_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Card_CO_CD",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Reg_Num_NR. A nonzero numeric string is converted with CDec; zero, blank
    ''' and non-numeric input add nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' Example: "3" becomes the Decimal 3, while "0" is skipped, so register 0 cannot be
        ' selected through this method.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Num_NR",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Reg_Num_NR. The IsNumeric check is the only validation, and the raw
    ''' string is what gets passed.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Reg_Num_NR. The values stay strings and get no numeric check, unlike the
    ''' single-value methods.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Reg_Num_NR"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' IS NULL test on Reg_Num_NR, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Check_TX. Text columns get no numeric or date validation, only the
    ''' blank check.
    ''' </summary>
    Public Sub SetWhere_Check_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Check_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Check_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Check_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Check_TX. For example, "10" adds a starts-with criterion with the value
    ''' "10" as given.
    ''' </summary>
    Public Sub SetWhere_Check_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Check_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Check_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Check_TX with the trailing True; otherwise the same call as the plain Equals
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Check_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Check_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Check_TX. An unrecognised code is silently ignored, so a typo in
    ''' the code produces no filter at all rather than an error.
    ''' </summary>
    Public Sub SetWhere_Check_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' The default branch: "E", "" and Nothing all reach this four-argument equality.
            m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Check_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Check_TX; a Nothing list raises NullReferenceException at the count check.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Check_TX"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Check_TX with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNull()
        m_DataQuery.AddCriteria("Check_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Check_TX_IsNotNull()
        m_DataQuery.AddCriteria("Check_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Doc_Num_TX. Despite the column's name it is treated as text, so "0" is
    ''' a valid value here, unlike in the numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Doc_Num_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Doc_Num_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Doc_Num_TX. Leading spaces in the input are kept, because only the
    ''' emptiness test trims.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Doc_Num_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality with the trailing True on Doc_Num_TX.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Doc_Num_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Doc_Num_TX. For example, ("A12", "C") adds a contains criterion,
    ''' while ("", "C") returns at the blank check before the code is read.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Doc_Num_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Doc_Num_TX. It does not go through AddCriteria; the configured criterion object
    ''' is the only thing changed.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Doc_Num_TX"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Doc_Num_TX.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IsNull()
        m_DataQuery.AddCriteria("Doc_Num_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Doc_Num_TX_IsNotNull()
        m_DataQuery.AddCriteria("Doc_Num_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Ref_TX in the four-argument form.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Ref_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Ref_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Ref_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Ref_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Ref_TX. Each call adds at most one criterion, chosen by the first
    ''' matching branch.
    ''' </summary>
    Public Sub SetWhere_Ref_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Ref_TX from a list of strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Ref_TX"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Ref_TX.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_IsNull()
        m_DataQuery.AddCriteria("Ref_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ref_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on APROVCODE_TX; the column name is used as spelled in the view.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APROVCODE_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on APROVCODE_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on APROVCODE_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on APROVCODE_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on APROVCODE_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APROVCODE_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for APROVCODE_TX. Codes must match the literals exactly as written in
    ''' the comparisons; an unmatched code adds nothing.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("APROVCODE_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on APROVCODE_TX; the list is attached through StaticInValues without per-entry
    ''' checks.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "APROVCODE_TX"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on APROVCODE_TX.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IsNull()
        m_DataQuery.AddCriteria("APROVCODE_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_APROVCODE_TX_IsNotNull()
        m_DataQuery.AddCriteria("APROVCODE_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on APPROVMSG_TX. The whole stored message must equal the input for the
    ''' four-argument equality to hold.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APPROVMSG_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on APPROVMSG_TX with the trailing True argument, the usual choice for
    ''' searching inside free text.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on APPROVMSG_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on APPROVMSG_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on APPROVMSG_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("APPROVMSG_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for APPROVMSG_TX, with the same five codes and the same silent
    ''' fall-through as the other text columns.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("APPROVMSG_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on APPROVMSG_TX.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "APPROVMSG_TX"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on APPROVMSG_TX.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_IsNull()
        m_DataQuery.AddCriteria("APPROVMSG_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_APPROVMSG_TX_IsNotNull()
        m_DataQuery.AddCriteria("APPROVMSG_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on TransactionUID, treated as text with the "String" tag, so no format
    ''' check is applied to the identifier.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("TransactionUID",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on TransactionUID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on TransactionUID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on TransactionUID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on TransactionUID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("TransactionUID",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for TransactionUID. A blank value returns before the option is
    ''' examined, whatever the option is.
    ''' </summary>
    Public Sub SetWhere_TransactionUID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransactionUID",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on TransactionUID; entries are passed as given, with no trimming or
    ''' de-duplication.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "TransactionUID"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on TransactionUID.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_IsNull()
        m_DataQuery.AddCriteria("TransactionUID",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_TransactionUID_IsNotNull()
        m_DataQuery.AddCriteria("TransactionUID",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    Public Sub SetWhere_Sig_BT_Equals(ByVal value As String)
    End Sub
    ''' <summary>
    ''' IS NULL test on Sig_BT, the only column here tagged "Byte()". The null tests are the only
    ''' filters on it that add a criterion.
    ''' </summary>
    Public Sub SetWhere_Sig_BT_IsNull()
        m_DataQuery.AddCriteria("Sig_BT",
                                  String.Empty,
                                  "Byte()",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' IS NOT NULL test on Sig_BT, with the same empty placeholder and "Byte()" tag as the IsNull
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Sig_BT_IsNotNull()
        m_DataQuery.AddCriteria("Sig_BT",
                                  String.Empty,
                                  "Byte()",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Amnt_On_GC, following the numeric pattern: a nonzero number is required,
    ''' and zero is read as "no filter".
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' Example: "25" becomes the Decimal 25, while "0.0" gives CDbl 0 and is skipped.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_On_GC",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Amnt_On_GC. For example, "0" adds Amnt_On_GC &gt; 0 even though the
    ''' Equals method ignores zero.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_On_GC",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Amnt_On_GC. The strings are not converted to numbers here.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Amnt_On_GC"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' IS NULL test on Amnt_On_GC.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_IsNull()
        m_DataQuery.AddCriteria("Amnt_On_GC",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Amnt_On_GC_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_On_GC",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Cust_Name in the four-argument form.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Cust_Name",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Cust_Name with the trailing True argument; for example, "son" adds a
    ''' contains criterion with that text.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Cust_Name with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Cust_Name with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Cust_Name with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Cust_Name",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Cust_Name. Its "E" and empty codes give the four-argument
    ''' equality, while "ENC" gives the one with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Name(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cust_Name",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Cust_Name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Cust_Name"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Cust_Name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IsNull()
        m_DataQuery.AddCriteria("Cust_Name",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Cust_Name_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Name",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Creat_BY in the four-argument form.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Creat_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Creat_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Creat_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Creat_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Creat_BY, with the same branch order as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Creat_BY"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Creat_DT. A string that IsDate rejects is ignored, and an accepted one is
    ''' compared with its time part, since TruncDate is not set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT",
                                    CDate(value),
                                    "DateTime",
                                    GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Same branching as the Pay_DT range: both dates give BETWEEN, a start alone gives equality,
    ''' and an unparseable start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

        ' Both bounds are tested with IsDate; their order is not checked, so an end earlier than
        ' the start is passed through as given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qce As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            With qce
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                ' This is the only path that sets Endvalue; the equality branch leaves it at
                ' whatever NewQueryCriteria produced.
                .op = GalriVik.DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            Dim qce1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            With qce1
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With

        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate set to True and the "DateTime" type.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime and adds a greater-than criterion on Creat_DT with no validation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT",
                               value,
                               "DateTime",
                               GalriVik.DataqueryOps.GREATERTHAN)

    End Sub

    ''' <summary>
    ''' Takes a DateTime and adds a less-than criterion on Creat_DT with no validation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT",
                               value,
                               "DateTime",
                               GalriVik.DataqueryOps.LESSTHAN)

    End Sub

    ''' <summary>
    ''' IS NULL test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT",
                                  String.Empty,
                                  "DateTime",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT",
                                  String.Empty,
                                  "DateTime",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Mod_BY in the four-argument form.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Mod_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Mod_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Mod_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Mod_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Mod_BY"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on Mod_DT from text; the parsed DateTime is passed with the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT",
                                    CDate(value),
                                    "DateTime",
                                    GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Mod_DT range builder. When only the start is valid, the result is an equality, not an
    ''' open-ended lower bound.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

        ' IsDate short-circuits nothing here: AndAlso stops at the start only if the start is not
        ' a date, and the outer guard has already excluded a blank start.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qce As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            With qce
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' The fallback criterion carries DataType "DateTime", which the BETWEEN branch above
            ' does not set.
            Dim qce1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            With qce1
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With

        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT with TruncDate set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Mod_DT from a DateTime, with no checks.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT",
                               value,
                               "DateTime",
                               GalriVik.DataqueryOps.GREATERTHAN)

    End Sub

    ''' <summary>
    ''' Less-than on Mod_DT from a DateTime, with no checks.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT",
                               value,
                               "DateTime",
                               GalriVik.DataqueryOps.LESSTHAN)

    End Sub

    ''' <summary>
    ''' IS NULL test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT",
                                  String.Empty,
                                  "DateTime",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT",
                                  String.Empty,
                                  "DateTime",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Activ_YN. The input is not restricted to any set of letters; any
    ''' non-blank string becomes the comparison value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Activ_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Activ_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Activ_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Activ_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Activ_YN. For example, ("Y", "") takes the default four-argument
    ''' equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Activ_YN"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on AcqRefData in the four-argument form.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("AcqRefData",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on AcqRefData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on AcqRefData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on AcqRefData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on AcqRefData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("AcqRefData",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for AcqRefData.
    ''' </summary>
    Public Sub SetWhere_AcqRefData(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("AcqRefData",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on AcqRefData.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "AcqRefData"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on AcqRefData.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_IsNull()
        m_DataQuery.AddCriteria("AcqRefData",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_AcqRefData_IsNotNull()
        m_DataQuery.AddCriteria("AcqRefData",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on ProcessData in the four-argument form.
    ''' </summary>
    Public Sub SetWhere_ProcessData_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("ProcessData",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on ProcessData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_ProcessData_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on ProcessData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_ProcessData_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on ProcessData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_ProcessData_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on ProcessData with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_ProcessData_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("ProcessData",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for ProcessData.
    ''' </summary>
    Public Sub SetWhere_ProcessData(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ProcessData",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on ProcessData.
    ''' </summary>
    Public Sub SetWhere_ProcessData_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "ProcessData"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on ProcessData.
    ''' </summary>
    Public Sub SetWhere_ProcessData_IsNull()
        m_DataQuery.AddCriteria("ProcessData",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_ProcessData_IsNotNull()
        m_DataQuery.AddCriteria("ProcessData",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Name_TX, a separate column from Cust_Name with its own set of methods.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Name_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Name_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Name_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Name_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Name_TX"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Equality filter on POS_Sale_NR, a numeric column, so zero and non-numeric input are skipped.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' Example: "1001" passes and is stored as the Decimal 1001; "12abc" fails IsNumeric and
        ' adds nothing.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("POS_Sale_NR",
                                  CDec(value),
                                  "Decimal",
                                  GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on POS_Sale_NR, passing the vetted string with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String) 'Decimal
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR",
                                  value,
                                  "Decimal",
                                  GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on POS_Sale_NR.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "POS_Sale_NR"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' IS NULL test on POS_Sale_NR.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR",
                                  String.Empty,
                                  "Decimal",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on Invoice_ID. Although named like the numeric ID columns, it is tagged
    ''' "String", so "0" is a valid value and no numeric check applies.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Invoice_ID",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Invoice_ID with the trailing True argument, an operator the numeric ID
    ''' columns do not offer.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on Invoice_ID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Invoice_ID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on Invoice_ID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("Invoice_ID",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Invoice_ID.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Invoice_ID",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Invoice_ID.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Invoice_ID"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on Invoice_ID.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact-match filter on InvoiceNo_TX in the four-argument form.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("InvoiceNo_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on InvoiceNo_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)

    End Sub


    ''' <summary>
    ''' Prefix filter on InvoiceNo_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
    End Sub

    ''' <summary>
    ''' Suffix filter on InvoiceNo_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)

    End Sub

    ''' <summary>
    ''' Equality on InvoiceNo_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        m_DataQuery.AddCriteria("InvoiceNo_TX",
                                   value,
                                   "String",
                                   GalriVik.DataqueryOps._Equals,
                                   True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for InvoiceNo_TX. As in every dispatcher here, a value that passes
    ''' the blank check but carries an unknown option is dropped without notice.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.CONTAINS,
                                True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.Startswith,
                                True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps.EndsWith,
                                True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("InvoiceNo_TX",
                                value,
                                "String",
                                GalriVik.DataqueryOps._Equals,
                                True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on InvoiceNo_TX; an empty list adds nothing and a Nothing list throws at the count
    ''' check.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub

        Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "InvoiceNo_TX"
        qc.op = GalriVik.DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub


    ''' <summary>
    ''' IS NULL test on InvoiceNo_TX, with String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' IS NOT NULL test on InvoiceNo_TX, the last filter here; like the others it only appends to
    ''' the inherited query.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX",
                                  String.Empty,
                                  "String",
                                  GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

#End Region

End Class
