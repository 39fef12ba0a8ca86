' Each public method turns one caller-supplied filter on a single named column into a criterion on
' m_DataQuery, so successive calls pile up on the same query object rather than replacing each
' other. Text columns share one pattern: a method per match kind (exact, contains, prefix, suffix,
' the exact match with an extra True flag), a dispatcher that picks one of those from a short
' option code, a list builder, and null or not-null tests. Null, empty or whitespace-only text is
' treated as "no filter" and silently adds nothing, so callers can pass raw form input. The one
' date column instead checks that the text parses with IsDate before converting it with CDate, and
' offers range and truncated-date variants built directly on a new criteria object.
Imports GalriVik
Partial Public Class V_UserQueryHelper
  Inherits BaseQueryHelper

  ''' <summary>
  ''' Same call as a plain Equals except for the trailing True argument passed to AddCriteria; the
  ''' value itself is sent untrimmed.
  ''' </summary>
  Public Sub SetWhere_lblCustomDropdown8_EqualsNoCase(ByVal value As String)
    ' Trim is only used for the emptiness test: "   " becomes "" and is skipped, while " abc "
    ' passes and is sent with its spaces. The IsNot Nothing check must come first because AndAlso
    ' stops there, and calling Trim on Nothing would throw.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




  ''' <summary>
  ''' Dispatches on QueryOption: "C" contains, "E" or empty exact match, "SW" starts with, "EW" ends
  ''' with, "ENC" exact match with the True flag. Comparison is case-sensitive and each branch
  ''' returns after adding one criterion, so at most one is added per call; any other code, such as
  ''' "c" or "X", adds nothing.
  ''' </summary>
  Public Sub SetWhere_lblCustomDropdown8(ByVal value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.Contains, True)
        Return
      End If

      ' VB's = operator treats a Nothing string as equal to String.Empty, so a Nothing QueryOption
      ' lands here as well and gets the exact match without the True flag.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals)
        Return
      End If
      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.StartsWith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.EndsWith, True)
        Return
      End If
      ' An empty option has already been taken by the "E" branch above, so in practice only "ENC"
      ' arrives at this test.
      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals, True)
        Return
      End If
    End If

  End Sub


  ''' <summary>
  ''' values must not be Nothing, since Count is read without a check. An empty list sets up no
  ''' criteria at all.
  ''' </summary>
  Public Sub SetWhere_lblCustomDropdown8_IN_List(values As List(Of String))

    If values.Count > 0 Then
      Dim q As DataQueryCriteria
      ' The criteria is built field by field so that StaticInValues can carry the whole list,
      ' which none of the AddCriteria calls in this class pass.
      q = DataQuery.NewQueryCriteria

      q.colname = "lblCustomDropdown8"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' No input to validate, so this always adds a criterion; calling it twice adds two identical
  ''' ones.
  ''' </summary>
  Public Sub SetWhere_lblCustomDropdown8_IsNull()
    m_DataQuery.AddCriteria("lblCustomDropdown8", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_lblCustomDropdown8_IsNotNull()
    m_DataQuery.AddCriteria("lblCustomDropdown8", String.Empty, "String", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' Exact match on lblCustomText9; this and the next four methods share the blank-input guard
  ''' described for lblCustomDropdown8, differing only in the DataqueryOps value and the trailing
  ''' flag.
  ''' </summary>
  Public Sub SetWhere_lblCustomText9_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText9_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText9_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText9_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Exact match with the trailing True flag; the only difference from
  ''' SetWhere_lblCustomText9_Equals.
  ''' </summary>
  Public Sub SetWhere_lblCustomText9_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




  ''' <summary>
  ''' Same option codes as the lblCustomDropdown8 dispatcher; for example ("abc", "SW") adds one
  ''' StartsWith criterion with True, while ("abc", "sw") adds nothing because the codes are
  ''' compared exactly.
  ''' </summary>
  Public Sub SetWhere_lblCustomText9(ByVal value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.Contains, True)
        Return
      End If

      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals)
        Return
      End If
      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.StartsWith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.EndsWith, True)
        Return
      End If
      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals, True)
        Return
      End If
    End If

  End Sub


  ''' <summary>
  ''' Unlike the text methods, there is no Nothing check: a Nothing list throws on Count, and an
  ''' empty list adds no criteria.
  ''' </summary>
  Public Sub SetWhere_lblCustomText9_IN_List(values As List(Of String))

    If values.Count > 0 Then
      Dim q As DataQueryCriteria
      q = DataQuery.NewQueryCriteria

      q.colname = "lblCustomText9"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Adds the null test unconditionally; it can be combined with other criteria already on
  ''' m_DataQuery for the same column.
  ''' </summary>
  Public Sub SetWhere_lblCustomText9_IsNull()
    m_DataQuery.AddCriteria("lblCustomText9", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_lblCustomText9_IsNotNull()
    m_DataQuery.AddCriteria("lblCustomText9", String.Empty, "String", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' lblCustomText10 follows the same five-method pattern as lblCustomText9, including skipping
  ''' blank input and sending non-blank input untrimmed.
  ''' </summary>
  Public Sub SetWhere_lblCustomText10_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText10_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText10_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText10_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText10_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




  ''' <summary>
  ''' Dispatcher for lblCustomText10; an empty or Nothing code falls to the exact match, an unknown
  ''' code is ignored without error.
  ''' </summary>
  Public Sub SetWhere_lblCustomText10(ByVal value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.Contains, True)
        Return
      End If

      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals)
        Return
      End If
      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.StartsWith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.EndsWith, True)
        Return
      End If
      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals, True)
        Return
      End If
    End If

  End Sub


  ''' <summary>
  ''' Nothing throws on Count; an empty list sets nothing up.
  ''' </summary>
  Public Sub SetWhere_lblCustomText10_IN_List(values As List(Of String))

    If values.Count > 0 Then
      Dim q As DataQueryCriteria
      q = DataQuery.NewQueryCriteria

      q.colname = "lblCustomText10"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If

  End Sub

  Public Sub SetWhere_lblCustomText10_IsNull()
    m_DataQuery.AddCriteria("lblCustomText10", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_lblCustomText10_IsNotNull()
    m_DataQuery.AddCriteria("lblCustomText10", String.Empty, "String", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' The value is text, so it is first checked with IsDate and only then converted; text that is
  ''' not blank but does not parse, such as "tomorrow", is dropped without error rather than raising
  ''' from CDate.
  ''' </summary>
  Public Sub SetWhere_lblCustomDate11_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' IsDate and CDate both use the current culture, so "03/04/2020" is read as March 4 or 3
      ' April depending on where the code runs.
      If IsDate(value) Then
        m_DataQuery.AddCriteria("lblCustomDate11", CDate(value), "DateTime", DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Convenience overload that always asks for truncated dates by passing True.
  ''' </summary>
  Public Sub SetWhere_lblCustomDate11_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_lblCustomDate11_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' StartValue decides whether anything happens: a blank StartValue adds nothing even when
  ''' EndValue is a valid date.
  ''' </summary>
  Public Sub SetWhere_lblCustomDate11_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
      ' IsDate returns False for Nothing, so a missing EndValue drops into the single-date branch
      ' rather than throwing.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim q As DataQueryCriteria
        ' Built on a new criteria object rather than via AddCriteria so that Endvalue and
        ' TruncDate can be set; the pair becomes a Between criterion.
        q = m_DataQuery.NewQueryCriteria
        q.colname = "lblCustomDate11"
        q.value = CDate(StartValue)
        q.Endvalue = CDate(EndValue)
        q.op = DataqueryOps.Between
        q.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim q As DataQueryCriteria
        q = m_DataQuery.NewQueryCriteria
        q.colname = "lblCustomDate11"
        q.value = CDate(StartValue)
        q.op = DataqueryOps._Equals
        q.TruncDate = TruncDateField
        q.DataType = "DateTime"

      End If
    End If
  End Sub


  ''' <summary>
  ''' Equality on the date with TruncDate forced to True, whatever the range overloads were told;
  ''' input is checked the same way as SetWhere_lblCustomDate11_Equals.
  ''' </summary>
  Public Sub SetWhere_lblCustomDate11_DateTrunc(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If IsDate(value) Then
        Dim q As DataQueryCriteria
        q = m_DataQuery.NewQueryCriteria
        q.colname = "lblCustomDate11"
        q.value = CDate(value)
        q.op = DataqueryOps._Equals
        q.TruncDate = True
        q.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' Takes a Date, not text, so there is no parsing or blank check; a Nothing argument becomes
  ''' Date's default value and is still added.
  ''' </summary>
  Public Sub SetWhere_lblCustomDate11_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("lblCustomDate11", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Same as GreaterThan but with LessThan; calling both gives an open range between the two values
  ''' without using Between.
  ''' </summary>
  Public Sub SetWhere_lblCustomDate11_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("lblCustomDate11", value, "DateTime", DataqueryOps.LessThan)
  End Sub

  ''' <summary>
  ''' Unconditional null test passed with the "DateTime" type, matching the other calls for this
  ''' column.
  ''' </summary>
  Public Sub SetWhere_lblCustomDate11_IsNull()
    m_DataQuery.AddCriteria("lblCustomDate11", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_lblCustomDate11_IsNotNull()
    m_DataQuery.AddCriteria("lblCustomDate11", String.Empty, "DateTime", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' lblCustomText12 uses the same text pattern: blank input is skipped, other input is passed as
  ''' is.
  ''' </summary>
  Public Sub SetWhere_lblCustomText12_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText12_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText12_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_lblCustomText12_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Differs from SetWhere_lblCustomText12_Equals only by the trailing True flag.
  ''' </summary>
  Public Sub SetWhere_lblCustomText12_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




  ''' <summary>
  ''' Dispatcher for lblCustomText12; ("x", "EW") adds one EndsWith criterion, ("x", Nothing) an
  ''' exact match, ("", "C") nothing at all.
  ''' </summary>
  Public Sub SetWhere_lblCustomText12(ByVal value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.Contains, True)
        Return
      End If

      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals)
        Return
      End If
      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.StartsWith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.EndsWith, True)
        Return
      End If
      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals, True)
        Return
      End If
    End If

  End Sub


  ''' <summary>
  ''' Nothing throws on Count; an empty list sets nothing up.
  ''' </summary>
  Public Sub SetWhere_lblCustomText12_IN_List(values As List(Of String))

    If values.Count > 0 Then
      Dim q As DataQueryCriteria
      q = DataQuery.NewQueryCriteria

      q.colname = "lblCustomText12"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Adds a null test with no input; repeated calls each add another criterion.
  ''' </summary>
  Public Sub SetWhere_lblCustomText12_IsNull()
    m_DataQuery.AddCriteria("lblCustomText12", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_lblCustomText12_IsNotNull()
    m_DataQuery.AddCriteria("lblCustomText12", String.Empty, "String", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' Card_No_TX is handled as text like the other columns; a value such as " 1234" is sent with its
  ''' leading space because only the guard trims.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' The trailing True flag is the only difference from SetWhere_Card_No_TX_Equals.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




  ''' <summary>
  ''' Dispatcher for Card_No_TX with the same codes; at most one criterion per call, none for an
  ''' unknown code.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX(ByVal value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
        Return
      End If

      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
        Return
      End If
      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
        Return
      End If
      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
        Return
      End If
    End If

  End Sub


  ''' <summary>
  ''' Nothing throws on Count; an empty list sets nothing up.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_IN_List(values As List(Of String))

    If values.Count > 0 Then
      Dim q As DataQueryCriteria
      q = DataQuery.NewQueryCriteria

      q.colname = "Card_No_TX"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Unconditional null test; pair with other Card_No_TX criteria as needed, since each call only
  ''' adds.
  ''' </summary>
  Public Sub SetWhere_Card_No_TX_IsNull()
    m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Card_No_TX_IsNotNull()
    m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' Accounting_Link_ID is filtered as a string, so an ID such as "007" is matched as text, not as
  ''' the number 7.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' The trailing True flag is the only difference from SetWhere_Accounting_Link_ID_Equals.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




  ''' <summary>
  ''' Dispatcher for Accounting_Link_ID; ("12", "C") adds a Contains criterion with True, ("12",
  ''' "E") an exact match without it.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        Return
      End If

      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        Return
      End If
      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        Return
      End If
      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        Return
      End If
    End If

  End Sub


  ''' <summary>
  ''' Nothing throws on Count; an empty list sets nothing up.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_IN_List(values As List(Of String))

    If values.Count > 0 Then
      Dim q As DataQueryCriteria
      q = DataQuery.NewQueryCriteria

      q.colname = "Accounting_Link_ID"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Adds the null test with no input to check.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_IsNull()
    m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
    m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' Warehouse_Name_TX follows the same text pattern; whitespace-only names are skipped.
  ''' </summary>
  Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' The trailing True flag is the only difference from SetWhere_Warehouse_Name_TX_Equals.
  ''' </summary>
  Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




  ''' <summary>
  ''' Dispatcher for Warehouse_Name_TX; an empty code gives the exact match without the flag, "ENC"
  ''' gives it with the flag.
  ''' </summary>
  Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        Return
      End If

      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        Return
      End If
      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        Return
      End If
      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        Return
      End If
    End If

  End Sub


  ''' <summary>
  ''' Nothing throws on Count; an empty list sets nothing up.
  ''' </summary>
  Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))

    If values.Count > 0 Then
      Dim q As DataQueryCriteria
      q = DataQuery.NewQueryCriteria

      q.colname = "Warehouse_Name_TX"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Adds the null test unconditionally; repeated calls each add one more.
  ''' </summary>
  Public Sub SetWhere_Warehouse_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.Isnotnull)
  End Sub

  ''' <summary>
  ''' Store_Name_TX gets the same blank-input guard; "  " adds nothing, " Main" is sent unchanged.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Prefix match with the trailing True flag, as for the other text columns.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Exact match with the trailing True flag; the only difference from
  ''' SetWhere_Store_Name_TX_Equals.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub




End Class
