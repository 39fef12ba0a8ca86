' Builds the filter conditions for a sales summary query covering price, department, category,
' store, sale date, register, customer and discount columns. Each public SetWhere method checks
' its input and, if the input passes, adds one condition. Most methods do this through AddCriteria
' on the inherited m_DataQuery. The IN_List and date-range methods instead fill in a
' DataQueryCriteria returned by NewQueryCriteria. Numeric columns are tagged "Decimal", text
' columns "String" and Sale_DT "DateTime". Input that is Nothing, blank or not parseable is
' dropped silently with no error or return value, and the methods share no state except the query
' members inherited from BaseQueryHelper, so they can be called in any order.
Imports GalriVik

''' <summary>
''' Declares no fields of its own, so every condition it builds lives in the query state inherited
''' from BaseQueryHelper.
''' </summary>
Public Class  V_Sales_Summary_With_Margin_DiscQueryHelper
  Inherits BaseQueryHelper

#Region " Where Clause methods "
  ''' <summary>
  ''' The guards short-circuit left to right: Nothing, then blank after trimming, then IsNumeric,
  ''' then non-zero. So "  " and "abc" are skipped, and "0" or "0.00" is also skipped because CDbl
  ''' gives 0. "12.5" passes and is sent as the Decimal 12.5. The trimmed text is only tested; the
  ''' untrimmed value is what gets converted.
  ''' </summary>
  Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Unlike Equals, zero is accepted and the original string is passed to AddCriteria unconverted.
  ''' For example, "0" adds ExtPrice &gt; "0" here, while the same input to the Equals method adds
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' values must not be Nothing, because Count is read without a check. An empty list leaves the
  ''' query untouched. The list is stored as-is, so its strings are not checked for being numeric
  ''' here.
  ''' </summary>
  Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "ExtPrice"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Needs no input and adds the condition on every call, with no check for an existing one.
  ''' </summary>
  Public Sub SetWhere_ExtPrice_IsNull()
    Me.m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_ExtPrice_IsNotNull()
    Me.m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Same guard chain as the ExtPrice Equals method, so a Dept_ID of "0" is treated as no filter at
  ''' all.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Passes the raw string after the IsNumeric check; zero and negative numbers are allowed.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Throws on a Nothing list and does nothing on an empty one; entries are kept as strings.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Dept_ID"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally; the empty string is passed only because AddCriteria takes
  ''' a value argument.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_IsNull()
    Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Dept_ID_IsNotNull()
    Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Zero or non-numeric input adds no condition; otherwise the value goes in as a Decimal.
  ''' </summary>
  Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Zero is allowed here, unlike in the Equals method just above.
  ''' </summary>
  Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Same pattern as the other IN_List methods: the operator is InQuery and the value list is
  ''' StaticInValues, with no per-item checks.
  ''' </summary>
  Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Category_ID"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Category_ID_IsNull()
    Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Category_ID_IsNotNull()
    Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Zero, blank or non-numeric text is ignored; "7" becomes the Decimal 7.
  ''' </summary>
  Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' The string is forwarded unconverted once IsNumeric accepts it.
  ''' </summary>
  Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' A Nothing list throws on Count; an empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Sub_Category_ID"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Sub_Category_ID_IsNull()
    Me.m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Sub_Category_ID_IsNotNull()
    Me.m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Text columns only check for Nothing or blank, with no format check. The value is passed
  ''' untrimmed, so " Deli" and "Deli" are different filters. No trailing True is passed, unlike the
  ''' NoCase and pattern variants.
  ''' </summary>
  Public Sub SetWhere_Dept_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' The trailing True is the only difference between the pattern variants and the plain Equals
  ''' method; Contains, StartsWith, EndsWith and EqualsNoCase all pass it.
  ''' </summary>
  Public Sub SetWhere_Dept_Contains(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops.EndsWith, True)
    End If
  End Sub
  ''' <summary>
  ''' Identical to the Equals method except for the trailing True argument.
  ''' </summary>
  Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Picks the operator from a short code. "C" means Contains, "E" or an empty string means Equals,
  ''' "SW" means StartsWith, "EW" means EndsWith and "ENC" means Equals with the trailing True. The
  ''' first matching branch wins, so an empty code always gives the plain Equals. Any other code,
  ''' such as "X", adds nothing.
  ''' </summary>
  Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("Dept", value, "String", Dataqueryops._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Throws if values is Nothing; with an empty list no condition is configured.
  ''' </summary>
  Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Dept"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition on every call regardless of earlier calls.
  ''' </summary>
  Public Sub SetWhere_Dept_IsNull()
    Me.m_DataQuery.AddCriteria("Dept", String.Empty, "String", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Dept_IsNotNull()
    Me.m_DataQuery.AddCriteria("Dept", String.Empty, "String", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Only Nothing and whitespace-only text are rejected; the untrimmed value is what gets compared.
  ''' </summary>
  Public Sub SetWhere_Category_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Passes the trailing True, like the other pattern operators in this class.
  ''' </summary>
  Public Sub SetWhere_Category_Contains(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_Category_StartsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Category_EndsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops.EndsWith, True)
    End If
  End Sub
  ''' <summary>
  ''' Differs from Category Equals only by the trailing True.
  ''' </summary>
  Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Same option codes as SetWhere_Dept. For example, ("Bev", "SW") gives StartsWith "Bev", while
  ''' ("Bev", "sw") matches no branch and adds nothing. An empty code resolves to the plain Equals
  ''' branch because that branch is tested before "ENC".
  ''' </summary>
  Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops._Equals)
      ElseIf (QueryOption = "SW") Then
        Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops.StartsWith, True)
      ElseIf (QueryOption = "EW") Then
        Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("Category", value, "String", Dataqueryops._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' A Nothing list throws on Count; an empty list is ignored.
  ''' </summary>
  Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Category"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally.
  ''' </summary>
  Public Sub SetWhere_Category_IsNull()
    Me.m_DataQuery.AddCriteria("Category", String.Empty, "String", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Category_IsNotNull()
    Me.m_DataQuery.AddCriteria("Category", String.Empty, "String", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Whitespace-only input is skipped; other text is passed unchanged.
  ''' </summary>
  Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Passes the trailing True, like every pattern operator here.
  ''' </summary>
  Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops.EndsWith, True)
    End If
  End Sub
  Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Unknown option codes fall through every branch and leave the query unchanged. An empty code
  ''' gives the plain Equals.
  ''' </summary>
  Public Sub SetWhere_SubCategory(ByVal value As String, ByVal QueryOption As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("SubCategory", value, "String", Dataqueryops._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Entries go in as strings with no checks; a Nothing list throws.
  ''' </summary>
  Public Sub SetWhere_SubCategory_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "SubCategory"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' No input is needed; each call adds another condition.
  ''' </summary>
  Public Sub SetWhere_SubCategory_IsNull()
    Me.m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_SubCategory_IsNotNull()
    Me.m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' A Store_ID of "0" is treated as no filter because of the CDbl(value) &lt;&gt; 0 guard.
  ''' </summary>
  Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Zero passes here and the string is forwarded unconverted.
  ''' </summary>
  Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Needs a non-Nothing list; empty lists are ignored.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Store_ID"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IsNull()
    Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Store_ID_IsNotNull()
    Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' IsDate and CDate both parse using the current culture, so "03/04/2024" becomes a different
  ''' date under month-first and day-first settings. Text that is not a date adds nothing.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
      Me.m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Always passes True for TruncDateField, so callers who want that flag off must use the
  ''' three-argument overload.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Sale_DT_Range(StartValue, EndValue, True)
  End Sub
  ''' <summary>
  ''' Nothing or blank StartValue adds nothing, whatever EndValue holds. The end value is never
  ''' needed to create a condition.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
      ' Both ends must parse to use Between. A Nothing or unparseable EndValue makes IsDate return
      ' False, so the next branch runs instead.
      If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
        Dim co As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        co.colname = "Sale_DT"
        co.value = CDate(StartValue)
        co.Endvalue = CDate(EndValue)
        co.op = Dataqueryops.Between
        co.TruncDate = TruncDateField
      ElseIf (IsDate(StartValue)) Then
        Dim co As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        co.colname = "Sale_DT"
        co.value = CDate(StartValue)
        co.op = Dataqueryops._Equals
        co.TruncDate = TruncDateField
        co.DataType = "DateTime"
      End If
    End If
  End Sub
  ''' <summary>
  ''' Same as calling the range method with only a start date and TruncDateField True, but it skips
  ''' the overload.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
      Dim co As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      co.colname = "Sale_DT"
      co.value = CDate(value)
      co.op = Dataqueryops._Equals
      co.TruncDate = True
      co.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' Takes a Date rather than a string, so nothing is checked. An unset Date (its default, the
  ''' minimum date) is still added as a condition.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
    Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", Dataqueryops.GreaterThan)
  End Sub
  ''' <summary>
  ''' Like GreaterThan, the argument is added with no check.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
    Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", Dataqueryops.LessThan)
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally on each call.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_IsNull()
    Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Sale_DT_IsNotNull()
    Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Whitespace-only names are skipped; the name is compared untrimmed.
  ''' </summary>
  Public Sub SetWhere_StoreName_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Passes the trailing True, like the other StoreName pattern variants.
  ''' </summary>
  Public Sub SetWhere_StoreName_Contains(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_StoreName_StartsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_StoreName_EndsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops.EndsWith, True)
    End If
  End Sub
  ''' <summary>
  ''' Differs from StoreName Equals only by the trailing True.
  ''' </summary>
  Public Sub SetWhere_StoreName_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Same option codes as the other string dispatchers: "C", "E" or empty, "SW", "EW" and "ENC".
  ''' Any other code drops the filter silently.
  ''' </summary>
  Public Sub SetWhere_StoreName(ByVal value As String, ByVal QueryOption As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("StoreName", value, "String", Dataqueryops._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' A Nothing list throws on Count; an empty list configures nothing.
  ''' </summary>
  Public Sub SetWhere_StoreName_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "StoreName"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally.
  ''' </summary>
  Public Sub SetWhere_StoreName_IsNull()
    Me.m_DataQuery.AddCriteria("StoreName", String.Empty, "String", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_StoreName_IsNotNull()
    Me.m_DataQuery.AddCriteria("StoreName", String.Empty, "String", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Handled as an ordinary text column: any non-blank text is accepted, not just one-letter codes.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Passes the trailing True, like every pattern operator in this class.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_Contains(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops.EndsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Uses the same option codes as the other string dispatchers; unrecognised codes add nothing.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN(ByVal value As String, ByVal QueryOption As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
        Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", Dataqueryops._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Entries are not limited to any set of codes; a Nothing list throws.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Exclude_From_Report_YN"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
    Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
    Me.m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Zero is rejected by the CDbl(value) &lt;&gt; 0 guard, so "0" or "0.0" adds no filter; "3" adds
  ''' Reg_Num_NR = 3.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Zero is allowed and the string is passed without conversion.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' A Nothing list throws; an empty list is ignored.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Reg_Num_NR"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_IsNull()
    Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Reg_Num_NR_IsNotNull()
    Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Non-numeric, blank or zero input leaves the query unchanged.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Negative and zero values pass once IsNumeric accepts them.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' A Nothing list throws; entries are kept as strings.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Cust_ID"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IsNull()
    Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Cust_ID_IsNotNull()
    Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
  ''' <summary>
  ''' Because of the zero guard, "0" adds nothing here, so rows with no discount cannot be selected
  ''' through this method. The IN_List method, whose entries are not checked, does accept "0".
  ''' "2.50" becomes the Decimal 2.5.
  ''' </summary>
  Public Sub SetWhere_Discount_Amnt_NR_Equals(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
      Me.m_DataQuery.AddCriteria("Discount_Amnt_NR", CDec(value), "Decimal", Dataqueryops._Equals)
    End If
  End Sub
  ''' <summary>
  ''' "0" is accepted here and forwarded as the string "0".
  ''' </summary>
  Public Sub SetWhere_Discount_Amnt_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
      Me.m_DataQuery.AddCriteria("Discount_Amnt_NR", value, "Decimal", Dataqueryops.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Entries such as "0" are accepted as-is; a Nothing list throws on Count.
  ''' </summary>
  Public Sub SetWhere_Discount_Amnt_NR_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim co As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      co.colname = "Discount_Amnt_NR"
      co.op = Dataqueryops.InQuery
      co.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds the condition unconditionally on every call.
  ''' </summary>
  Public Sub SetWhere_Discount_Amnt_NR_IsNull()
    Me.m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", Dataqueryops.IsNull)
  End Sub
  Public Sub SetWhere_Discount_Amnt_NR_IsNotNull()
    Me.m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", Dataqueryops.IsNotNull)
  End Sub
#End Region 'Where Clause methods

End Class
