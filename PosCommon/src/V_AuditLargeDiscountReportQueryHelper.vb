''' <summary>
''' Turns caller-supplied filter values into criteria on the inherited query object, with one region
''' of SetWhere methods per column. Each method checks its input first and acts only when the check
''' passes. It then either calls AddCriteria with a column name, value, type tag and operator, or
''' takes a criterion from NewQueryCriteria and sets its properties directly, as the IN-list,
''' date-range and truncated-date methods do. Numeric columns are tagged "Decimal", text columns
''' "String" and the two date columns "DateTime". The class keeps no state of its own, so every
''' accepted call changes the shared query object and rejected input leaves it untouched.
''' </summary>
Public Class V_AuditLargeDiscountReportQueryHelper
  Inherits GalriVik.BaseQueryHelper

  ''' <summary>
  ''' No setup happens here. m_DataQuery is not declared in this class; it comes from
  ''' GalriVik.BaseQueryHelper.
  ''' </summary>
  Public Sub New()

  End Sub

#Region " Sale_ID Field "


  ''' <summary>
  ''' Adds an exact-match filter on Sale_ID only when the text is present, non-blank, numeric and
  ''' non-zero. Any other input leaves the query untouched, so an unfilled form field can be passed
  ''' in directly without adding a filter.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
    ' The AndAlso order matters. The Nothing test must come before Trim, and IsNumeric must come
    ' before value <> 0, because that comparison converts the string to a number and would throw
    ' on text such as "abc". Traced: Nothing and "   " stop early, "abc" fails IsNumeric, "0" and
    ' "0.00" fail the zero test, and "42" passes.
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      ' CDec runs only after IsNumeric has accepted the text, so "42.50" arrives here as 42.5D and
      ' is stored with the "Decimal" tag.
      m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Strict lower bound on Sale_ID. The guard has no zero test, so "0" is accepted and adds Sale_ID
  ''' &gt; 0, and negative numbers pass as well.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      ' The caller's text is passed as it is, with the "Decimal" tag, and is not converted to a
      ' number. The Equals method above converts with CDec first, so the two methods give
      ' AddCriteria different value types for the same column.
      m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' Restricts Sale_ID to a list of values. The list must not be Nothing, because Count is read
  ''' without a check. An empty list skips the whole block, so an empty selection means no filter at
  ''' all rather than a filter that matches nothing.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      ' This path does not go through AddCriteria. It gets a criterion from NewQueryCriteria
      ' through the DataQuery property, then sets its column, operator and values on that object;
      ' nothing else is called afterwards.
      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Sale_ID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      ' The entries stay strings and are not checked with IsNumeric. No DataType is set on this
      ' criterion, unlike the single-value methods, which pass "Decimal".
      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' The null tests take no operand, so String.Empty fills the value argument. The "Decimal" tag
  ''' matches the column's other methods.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_IsNull()
    m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Counterpart of IsNull. Nothing in this class looks at earlier calls, so nothing stops a caller
  ''' from adding both tests to one column.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_IsNotNull()
    m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Store_ID Field "


  ''' <summary>
  ''' Same checks as the Sale_ID version: "7" adds Store_ID = 7D, while Nothing, "", "x" and "0" add
  ''' nothing at all.
  ''' </summary>
  Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
    ' Trim is used only for the blank test. The untrimmed text reaches IsNumeric and CDec, which
    ' both accept surrounding spaces, so " 7 " still yields 7D.
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' No LessThan or range method exists for numeric columns in this class. Besides equality, the
  ''' list and the null tests, a strict lower bound is the only comparison offered.
  ''' </summary>
  Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      ' As in every numeric GreaterThan method here, the text is passed on unconverted under the
      ' "Decimal" tag.
      m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' Each call with a non-empty list builds its own criterion. This method does not merge its list
  ''' with one given in an earlier call.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Store_ID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' This is how rows with a null Store_ID are selected. Equals cannot do it, because it rejects
  ''' empty input before building any criterion.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IsNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Store_ID_IsNotNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Reg_Num_NR Field "


  ''' <summary>
  ''' Only exactly zero is excluded. "-1" passes and becomes -1D, and "3.0" passes because 3.0
  ''' &lt;&gt; 0, becoming 3.0D.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Input "5" adds a GreaterThan criterion on Reg_Num_NR holding the text "5". Blank or
  ''' non-numeric text adds nothing.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' For the list {"1","2","3"}, one InQuery criterion is built holding those three strings as
  ''' given. No numeric conversion happens in this method.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Reg_Num_NR"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Null test with String.Empty as the placeholder value and the column's "Decimal" tag.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_IsNull()
    m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Reg_Num_NR_IsNotNull()
    m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " POS_Sale_NR Field "


  ''' <summary>
  ''' Exact match on POS_Sale_NR. The guard and the CDec conversion are the same as in every other
  ''' numeric Equals method in this class.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Accepts zero and negative values; only Nothing, blank and non-numeric text are dropped.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' An empty list adds nothing. A list that is Nothing fails on the Count read before any
  ''' criterion is created.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "POS_Sale_NR"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  Public Sub SetWhere_POS_Sale_NR_IsNull()
    m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' The not-null test needs no operand, so an empty string stands in the value position.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_IsNotNull()
    m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Sale_DT Field "


  ''' <summary>
  ''' Exact match on Sale_DT from text. IsDate and CDate both read the string using the current
  ''' culture, so the same input can be accepted, rejected or read as a different day depending on
  ''' the machine's regional settings.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
      ' This call goes through AddCriteria and sets no TruncDate, so the operand is the full
      ' DateTime from CDate; a date-only string parses to midnight of that day.
      ' SetWhere_Sale_DT_DateTrunc, by contrast, sets the truncation flag.
      m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Two-argument form. It passes TruncDateField as True, so callers who leave out the flag get
  ''' truncated-date behaviour.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

    SetWhere_Sale_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' There are three outcomes. If start and end both parse, one Between criterion is built. If only
  ''' the start parses (end Nothing, blank or invalid), an equality criterion on the start is built.
  ''' If the start is blank or cannot be parsed, nothing is added, even when the end is a valid
  ''' date. The bounds are not reordered, so a start later than the end is passed exactly as given.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

    ' Only StartValue is tested for Nothing or blank. EndValue needs no such test, because IsDate
    ' returns False for Nothing and for blank text, which sends the call to the single-date
    ' branch.
    If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' Between criterion: value holds the parsed start and Endvalue the parsed end. DataType is
        ' not set in this branch, while the single-date branch below sets "DateTime".
        Dim queryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        queryCriteria.colname = "Sale_DT"
        queryCriteria.value = CDate(StartValue)
        queryCriteria.Endvalue = CDate(EndValue)
        queryCriteria.op = GalriVik.DataqueryOps.Between
        ' Uses the caller's flag, which is True whenever the two-argument overload was called.
        queryCriteria.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim queryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        queryCriteria.colname = "Sale_DT"
        queryCriteria.value = CDate(StartValue)
        queryCriteria.op = GalriVik.DataqueryOps._Equals
        queryCriteria.TruncDate = TruncDateField
        queryCriteria.DataType = "DateTime"
      End If
    End If

  End Sub

  ''' <summary>
  ''' Matches Sale_DT on the given date with TruncDate forced to True. The criterion is set up
  ''' directly on the object from NewQueryCriteria, because none of the AddCriteria calls in this
  ''' class pass a truncation setting.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)

    ' Same checks as Equals: Nothing, blank or unparsable text adds no criterion.
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then

      Dim queryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

      queryCriteria.colname = "Sale_DT"

      queryCriteria.value = CDate(value)

      queryCriteria.op = GalriVik.DataqueryOps._Equals

      queryCriteria.TruncDate = True

      queryCriteria.DataType = "DateTime"

    End If

  End Sub


  ''' <summary>
  ''' Takes a Date rather than text, so there is no parsing and no check. A Date left unset
  ''' (Date.MinValue) is passed on as a real bound.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
  End Sub


  ''' <summary>
  ''' Using GreaterThan and LessThan together expresses a range as two separate criteria, neither
  ''' flagged for truncation. The Range methods instead build a single Between criterion.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
  End Sub


  ''' <summary>
  ''' String.Empty only fills the value argument; the "DateTime" tag stays consistent with the
  ''' column.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_IsNull()
    m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Sale_DT_IsNotNull()
    m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Trans_Complete_DT Field "


  ''' <summary>
  ''' Same culture-dependent parsing as the Sale_DT version. Text that is not a date is silently
  ''' ignored rather than raising an error.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
      ' The full parsed DateTime is the operand and no TruncDate flag is set, so any time part in
      ' the text is kept.
      m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Sets the truncation flag to True when the caller gives none, the same as the Sale_DT overload.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

    SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Traced cases: a valid start with EndValue "" gives an _Equals criterion on the start with
  ''' TruncDate set, and a valid start with an unparsable end gives the same. An unparsable start
  ''' with a valid end adds nothing, because both inner tests need the start to be a date.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

    If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
      ' The outer test only rules out a blank start, so IsDate checks the start here. A non-blank
      ' start that is not a date falls through both branches.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim queryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        queryCriteria.colname = "Trans_Complete_DT"
        queryCriteria.value = CDate(StartValue)
        queryCriteria.Endvalue = CDate(EndValue)
        queryCriteria.op = GalriVik.DataqueryOps.Between
        queryCriteria.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim queryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        queryCriteria.colname = "Trans_Complete_DT"
        queryCriteria.value = CDate(StartValue)
        queryCriteria.op = GalriVik.DataqueryOps._Equals
        queryCriteria.TruncDate = TruncDateField
        queryCriteria.DataType = "DateTime"
      End If
    End If

  End Sub

  ''' <summary>
  ''' Truncated-date match on Trans_Complete_DT. It gives the same result as the Range method called
  ''' with only a valid start and the default flag.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then

      Dim queryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

      queryCriteria.colname = "Trans_Complete_DT"

      queryCriteria.value = CDate(value)

      queryCriteria.op = GalriVik.DataqueryOps._Equals

      queryCriteria.TruncDate = True

      queryCriteria.DataType = "DateTime"

    End If

  End Sub


  ''' <summary>
  ''' Strict lower bound taken as a Date, so no culture parsing is involved; the caller is
  ''' responsible for the value being meaningful.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
  End Sub


  ''' <summary>
  ''' Strict upper bound with the same typing as GreaterThan. Neither method sets TruncDate, so the
  ''' time of day counts.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
  End Sub


  Public Sub SetWhere_Trans_Complete_DT_IsNull()
    m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' The not-null test uses an empty string as the placeholder operand.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
    m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Total_NR Field "


  ''' <summary>
  ''' Example: "-25.50" passes, because only zero is excluded, and becomes -25.50D. "0" adds
  ''' nothing, so this method cannot filter on a Total_NR of zero.
  ''' </summary>
  Public Sub SetWhere_Total_NR_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Total_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' For "100", the criterion holds the text "100" with the "Decimal" tag and the GreaterThan
  ''' operator.
  ''' </summary>
  Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Total_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' Builds an InQuery criterion on Total_NR from the strings as given. The list must not be
  ''' Nothing, and an empty list means no filter.
  ''' </summary>
  Public Sub SetWhere_Total_NR_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Total_NR"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Null test; the "Decimal" tag is passed even though no value is compared.
  ''' </summary>
  Public Sub SetWhere_Total_NR_IsNull()
    m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Total_NR_IsNotNull()
    m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Sale_Dtl_ID Field "


  ''' <summary>
  ''' Same numeric guard: "12" gives Sale_Dtl_ID = 12D, while "0" or "abc" adds nothing.
  ''' </summary>
  Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Zero is allowed here, unlike Equals, so "0" gives a criterion on values above zero.
  ''' </summary>
  Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' One criterion for the whole list. Entries are passed as strings, with no type tag set on the
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Sale_Dtl_ID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  Public Sub SetWhere_Sale_Dtl_ID_IsNull()
    m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Adds the not-null test on Sale_Dtl_ID with String.Empty as the placeholder operand.
  ''' </summary>
  Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
    m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Item_ID Field "


  ''' <summary>
  ''' Exact match on Item_ID once the text is non-blank, numeric and non-zero; CDec converts it only
  ''' after those checks.
  ''' </summary>
  Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Strict lower bound; the text reaches AddCriteria unconverted.
  ''' </summary>
  Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' The list is built into an InQuery criterion through NewQueryCriteria, not AddCriteria. Nothing
  ''' is added for an empty list.
  ''' </summary>
  Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Item_ID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Null test on Item_ID; no value is needed, so String.Empty is passed.
  ''' </summary>
  Public Sub SetWhere_Item_ID_IsNull()
    m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Item_ID_IsNotNull()
    m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Sku_TX Field "


  ''' <summary>
  ''' Plain equality on Sku_TX, without the trailing True argument. The blank test trims, but the
  ''' untrimmed value is what gets stored, so " AB12 " is compared with its spaces.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
    ' Whitespace-only input such as "   " counts as blank and adds nothing.
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria.
  ''' Equals leaves it out, and that argument is the only difference between Equals and EqualsNoCase
  ''' in this class.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      ' No wildcard characters are added here; the Contains operator and the raw value are passed
      ' on as given.
      m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  ''' <summary>
  ''' Same _Equals operator as Equals; only the trailing True differs.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Single entry point that picks the operator from a code: "C" for Contains, "E" or empty for
  ''' Equals, "SW" for StartsWith, "EW" for EndsWith and "ENC" for EqualsNoCase. A code that matches
  ''' none of these adds nothing, and so does a blank value, whatever the code.
  ''' </summary>
  Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      ' The ElseIf chain is tested top to bottom and the first match wins; this decides how the
      ' empty code is handled below.
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' InQuery criterion on Sku_TX, with the strings used exactly as given, including any spaces.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Sku_TX"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' The null test for text uses the "String" tag and an empty placeholder value.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_IsNull()
    m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Sku_TX_IsNotNull()
    m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Name_TX Field "


  ''' <summary>
  ''' Exact match on Name_TX. Only the blank test uses the trimmed text; the value passed keeps any
  ''' surrounding spaces.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Contains match, with the trailing True that the plain Equals method does not pass.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Traced: ("abc", "SW") adds StartsWith with True; ("abc", "") and ("abc", "E") add plain
  ''' Equals; ("abc", "X") and ("", "C") add nothing.
  ''' </summary>
  Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' List filter on Name_TX. The list must not be Nothing, and an empty list adds no criterion.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Name_TX"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Name_TX null test, with String.Empty filling the operand.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Qty_Sold_NR Field "


  Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Qty_Sold_NR"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  Public Sub SetWhere_Qty_Sold_NR_IsNull()
    m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
    m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Ref_Sale_Dtl_CD Field "


  ''' <summary>
  ''' Exact text match on Ref_Sale_Dtl_CD. No numeric check is done, so any non-blank text is
  ''' accepted.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Substring-style operator with the trailing True. As with the other string methods,
  ''' whitespace-only input is rejected.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  ''' <summary>
  ''' Differs from SetWhere_Ref_Sale_Dtl_CD_Equals only by the trailing True passed to AddCriteria.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Code-driven form of the methods above. A blank value adds nothing, whatever code is given.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' InQuery criterion on Ref_Sale_Dtl_CD, set up in place on the NewQueryCriteria result.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Ref_Sale_Dtl_CD"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Null test for this code column.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
    m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
    m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Dept_ID Field "


  ''' <summary>
  ''' Dept_ID equality after the shared numeric guard; "5" gives 5D, and "0" means no filter.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' GreaterThan with the raw text, zero and negative values included.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' Multi-value Dept_ID filter. Each string is passed as given, without any numeric check.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Dept_ID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Null test on Dept_ID.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_IsNull()
    m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Dept_ID_IsNotNull()
    m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Category_ID Field "


  ''' <summary>
  ''' Category_ID equality. Input that fails any of the four tests is dropped without an error.
  ''' </summary>
  Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Strict lower bound; the text is passed with the "Decimal" tag.
  ''' </summary>
  Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' List filter on Category_ID built through NewQueryCriteria; an empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Category_ID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  Public Sub SetWhere_Category_ID_IsNull()
    m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' The not-null test carries an empty placeholder value.
  ''' </summary>
  Public Sub SetWhere_Category_ID_IsNotNull()
    m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Dol_Sold_NR Field "


  ''' <summary>
  ''' Example: "19.99" becomes 19.99D. "0" and "0.0" compare equal to zero and add nothing.
  ''' </summary>
  Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Passes the text, for example "50", unconverted under the "Decimal" tag with the GreaterThan
  ''' operator.
  ''' </summary>
  Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' The Dol_Sold_NR list is kept as strings; no DataType is set on the criterion.
  ''' </summary>
  Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Dol_Sold_NR"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Null test on Dol_Sold_NR.
  ''' </summary>
  Public Sub SetWhere_Dol_Sold_NR_IsNull()
    m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
    m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " UserName Field "


  ''' <summary>
  ''' Exact match on UserName; the untrimmed text is what is compared.
  ''' </summary>
  Public Sub SetWhere_UserName_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Contains on UserName with the trailing True.
  ''' </summary>
  Public Sub SetWhere_UserName_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_UserName_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_UserName_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Uses the same code table as the other text columns, where unknown codes add nothing.
  ''' </summary>
  Public Sub SetWhere_UserName(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' InQuery on UserName; duplicates in the list are not removed here.
  ''' </summary>
  Public Sub SetWhere_UserName_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "UserName"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' UserName null test with the "String" tag.
  ''' </summary>
  Public Sub SetWhere_UserName_IsNull()
    m_DataQuery.AddCriteria("UserName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_UserName_IsNotNull()
    m_DataQuery.AddCriteria("UserName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " UserNum Field "


  ''' <summary>
  ''' UserNum is handled as text here: it is tagged "String", not checked with IsNumeric and not
  ''' converted, so "007" stays "007" rather than becoming 7.
  ''' </summary>
  Public Sub SetWhere_UserNum_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Contains on UserNum; any non-blank text is accepted, digits or not.
  ''' </summary>
  Public Sub SetWhere_UserNum_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_UserNum_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_UserNum_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_UserNum_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Code-driven UserNum filter. A blank value stops it before the code is looked at.
  ''' </summary>
  Public Sub SetWhere_UserNum(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' List filter on UserNum with the strings as given.
  ''' </summary>
  Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "UserNum"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' UserNum null test; String.Empty is only a placeholder.
  ''' </summary>
  Public Sub SetWhere_UserNum_IsNull()
    m_DataQuery.AddCriteria("UserNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_UserNum_IsNotNull()
    m_DataQuery.AddCriteria("UserNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Cust_ID Field "


  ''' <summary>
  ''' Cust_ID equality. The zero test means "0" never becomes a criterion.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Lower bound on Cust_ID. Unlike Equals, zero is accepted.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' Multi-value Cust_ID filter. The list must not be Nothing.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Cust_ID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Null test on Cust_ID.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IsNull()
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Cust_ID_IsNotNull()
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " CustName Field "


  ''' <summary>
  ''' Exact match on CustName; the blank test ignores surrounding spaces, but the stored value keeps
  ''' them.
  ''' </summary>
  Public Sub SetWhere_CustName_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Contains on CustName with the trailing True.
  ''' </summary>
  Public Sub SetWhere_CustName_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_CustName_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_CustName_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_CustName_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Traced: ("abc", "EW") adds EndsWith with True; ("abc", "ENC") adds _Equals with True; ("abc",
  ''' "") adds _Equals without it.
  ''' </summary>
  Public Sub SetWhere_CustName(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' InQuery on CustName, built in place on the criterion from NewQueryCriteria.
  ''' </summary>
  Public Sub SetWhere_CustName_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "CustName"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' CustName null test.
  ''' </summary>
  Public Sub SetWhere_CustName_IsNull()
    m_DataQuery.AddCriteria("CustName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_CustName_IsNotNull()
    m_DataQuery.AddCriteria("CustName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Card_No_TX Field "


  ''' <summary>
  ''' Exact match on Card_No_TX as text; no format or digit check is done.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Contains on Card_No_TX; any non-blank fragment is accepted as given.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Code-driven Card_No_TX filter with the same operator table and empty-code handling as the
  ''' other text columns.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' List filter on Card_No_TX; an empty list adds no criterion.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Card_No_TX"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Card_No_TX null test.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_IsNull()
    m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Card_No_TX_IsNotNull()
    m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Dept_Name_TX Field "


  ''' <summary>
  ''' Exact match on Dept_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  ''' <summary>
  ''' StartsWith on Dept_Name_TX with the trailing True; whitespace-only prefixes are rejected.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Blank values add nothing. Otherwise the code picks the operator, and an unknown code adds
  ''' nothing either.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' InQuery on Dept_Name_TX from the caller's strings.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Dept_Name_TX"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Dept_Name_TX null test.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Dept_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Category_Name_TX Field "


  ''' <summary>
  ''' Exact match on Category_Name_TX, without the trailing flag.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  ''' <summary>
  ''' StartsWith with the trailing True.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Same dispatch as the other text columns; "C" is tested first, then "E" or empty.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' List filter on Category_Name_TX. The list must not be Nothing.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Category_Name_TX"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  Public Sub SetWhere_Category_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Category_Name_TX not-null test.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Users_UserID Field "


  ''' <summary>
  ''' Users_UserID equality. Like the other numeric columns, it needs non-blank, numeric, non-zero
  ''' text before CDec runs.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' GreaterThan on Users_UserID with the raw text.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' Multi-value filter on Users_UserID; the entries are not validated.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Users_UserID"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Users_UserID null test.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_IsNull()
    m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Users_UserID_IsNotNull()
    m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Sale_Percent_NR Field "


  ''' <summary>
  ''' Example: "12.5" becomes 12.5D and is matched exactly. "0" adds no criterion.
  ''' </summary>
  Public Sub SetWhere_Sale_Percent_NR_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0) Then
      m_DataQuery.AddCriteria("Sale_Percent_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' A bound such as "10" is passed as text; zero is a valid bound here.
  ''' </summary>
  Public Sub SetWhere_Sale_Percent_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Sale_Percent_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub


  ''' <summary>
  ''' InQuery on Sale_Percent_NR with the strings unconverted.
  ''' </summary>
  Public Sub SetWhere_Sale_Percent_NR_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Sale_Percent_NR"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  Public Sub SetWhere_Sale_Percent_NR_IsNull()
    m_DataQuery.AddCriteria("Sale_Percent_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Sale_Percent_NR not-null test.
  ''' </summary>
  Public Sub SetWhere_Sale_Percent_NR_IsNotNull()
    m_DataQuery.AddCriteria("Sale_Percent_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " Store_Name_TX Field "


  ''' <summary>
  ''' Exact match on Store_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  ''' <summary>
  ''' StartsWith on Store_Name_TX with the trailing True.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Code-driven Store_Name_TX filter. Empty and Nothing codes fall to plain Equals.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' List filter on Store_Name_TX; an empty list means no filter.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "Store_Name_TX"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' Store_Name_TX null test.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  Public Sub SetWhere_Store_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region


#Region " AuditType Field "


  ''' <summary>
  ''' Exact match on AuditType, without the trailing flag, so it is not the same call as
  ''' EqualsNoCase.
  ''' </summary>
  Public Sub SetWhere_AuditType_Equals(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Contains on AuditType with the trailing True.
  ''' </summary>
  Public Sub SetWhere_AuditType_Contains(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If

  End Sub


  Public Sub SetWhere_AuditType_StartsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If

  End Sub


  Public Sub SetWhere_AuditType_EndsWith(ByVal value As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If

  End Sub


  Public Sub SetWhere_AuditType_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub


  ''' <summary>
  ''' Code-driven AuditType filter; a blank value or an unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_AuditType(ByVal value As String, ByVal QueryOption As String)

    If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
      ' "C" is checked first. Because the first match wins, the order of the branches below
      ' decides where an empty code goes.
      If (QueryOption = "C") Then
        m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf (QueryOption = "SW") Then
        m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
        m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub


  ''' <summary>
  ''' Multi-value AuditType filter. As in every IN_List method here, the criterion is built in place
  ''' and gets no DataType.
  ''' </summary>
  Public Sub SetWhere_AuditType_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then

      Dim QueryCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

      QueryCriteria.colname = "AuditType"

      QueryCriteria.op = GalriVik.DataqueryOps.InQuery

      QueryCriteria.StaticInValues = values

    End If

  End Sub


  ''' <summary>
  ''' AuditType null test with an empty placeholder value.
  ''' </summary>
  Public Sub SetWhere_AuditType_IsNull()
    m_DataQuery.AddCriteria("AuditType", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' AuditType not-null test. Like every other method here, it adds to the shared query and does
  ''' not check for earlier criteria on the column.
  ''' </summary>
  Public Sub SetWhere_AuditType_IsNotNull()
    m_DataQuery.AddCriteria("AuditType", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

#End Region

End Class
