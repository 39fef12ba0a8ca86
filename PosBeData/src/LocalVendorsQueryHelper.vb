' Turns caller-supplied search values into filter criteria on m_DataQuery for one vendor record
' layout, one column at a time. Every method follows the same path: check the input, return
' quietly if it is blank or cannot be converted, and otherwise add a single criterion naming the
' column, the value, a type name ("String", "Decimal" or "DateTime") and an operator. The methods
' share no state except m_DataQuery, so a caller builds a filter by calling several of them in any
' order. No method here removes or replaces a criterion that was already added.
Imports GalriVik
''' <summary>
''' Each column has its own family of methods, and the suffix picks the operator. String columns
''' offer Equals, Contains, StartsWith, EndsWith, EqualsNoCase, a dispatcher that takes a code, and
''' IsNull. Decimal columns offer Equals, GreaterThan and IsNull. DateTime columns add Range and
''' DateTrunc variants, which fill in a criterion object instead of calling AddCriteria.
''' </summary>
Public Class LocalVendorsQueryHelper
  Inherits BaseQueryHelper

  ''' <summary>
  ''' The value arrives as text and goes through three gates before any criterion is added. Nothing
  ''' or whitespace returns first, then anything IsNumeric rejects, then anything equal to zero. For
  ''' "42", a Decimal 42 is added with the _Equals operator. For "abc" or "   ", nothing is added.
  ''' </summary>
  Public Sub SetWhere_Vendor_ID_Equals(value As String) '#1
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    ' A zero value, such as "0" or "0.00" (CDbl gives 0), is treated like no input. An Equals
    ' search can therefore never match a zero ID. Callers that need zero must use another method.
    If CDbl(value) = 0 Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' This differs from the Equals variant in two ways. There is no zero check, so "0" adds "greater
  ''' than 0". The string itself is passed to AddCriteria rather than a CDec result, and the
  ''' "Decimal" type name travels with it.
  ''' </summary>
  Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Takes no input, so every call adds an IsNull criterion on Vendor_ID. String.Empty fills the
  ''' value slot because the operator needs no operand.
  ''' </summary>
  Public Sub SetWhere_Vendor_ID_IsNull()
    m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Trim is used only for the emptiness test, and the original string is passed on unchanged. "
  ''' Acme " is therefore searched with its spaces, while "   " adds nothing.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX_Equals(value As String) '#2
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Contains, StartsWith and EndsWith all pass an extra True as the final AddCriteria argument.
  ''' The plain Equals call leaves that argument out.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  ''' <summary>
  ''' The only difference from SetWhere_Vendor_Name_TX_Equals is the trailing True passed to
  ''' AddCriteria. Column, value, type and operator are identical.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' The code selects the operator. "C" maps to Contains, "E" or an empty code to exact Equals
  ''' without the flag, "SW" to StartsWith, "EW" to EndsWith, and "ENC" to Equals with the True
  ''' flag. Any other code adds nothing and raises no error. A blank value returns before the code
  ''' is examined.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Adds a String-typed IsNull criterion unconditionally. It does not clear any Equals or Contains
  ''' criterion already added for this column, and the two coexist in m_DataQuery.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' The value is passed as text with no check against a fixed set of answers. "Y", "N" or any
  ''' other non-blank string becomes an Equals criterion as given.
  ''' </summary>
  Public Sub SetWhere_Vendor_YN_Equals(value As String) '#3
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Contains is accepted here as on any other string column. Only the value's blankness is
  ''' checked, not its length or content.
  ''' </summary>
  Public Sub SetWhere_Vendor_YN_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Vendor_YN_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Vendor_YN_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Vendor_YN_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Same code table as the other dispatchers. For example, ("Y", "SW") adds StartsWith with the
  ''' True flag, and ("Y", "X") adds nothing because "X" matches no branch.
  ''' </summary>
  Public Sub SetWhere_Vendor_YN(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Unconditional: every call appends an IsNull criterion for Vendor_YN.
  ''' </summary>
  Public Sub SetWhere_Vendor_YN_IsNull()
    m_DataQuery.AddCriteria("Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Same gate as every string Equals: only Nothing or an all-whitespace value is rejected, and the
  ''' untrimmed value is stored.
  ''' </summary>
  Public Sub SetWhere_Mfg_YN_Equals(value As String) '#4
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Mfg_YN_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Mfg_YN_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Mfg_YN_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Mfg_YN_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Dispatches on QueryOption with the same table of codes. A blank value exits before the code is
  ''' read, so ("", "C") adds nothing.
  ''' </summary>
  Public Sub SetWhere_Mfg_YN(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull test on Mfg_YN with the "String" type name and an empty value slot.
  ''' </summary>
  Public Sub SetWhere_Mfg_YN_IsNull()
    m_DataQuery.AddCriteria("Mfg_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact match on the whole Notes_TX text as given, without the True flag. For partial text use
  ''' the Contains or StartsWith variants below.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_Equals(value As String) '#5
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' For "late", a Contains criterion with the True flag is added. The match itself is decided by
  ''' m_DataQuery, not here.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Notes_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Notes_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Notes_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' A caller holding a search box and an option list can route both here. For example, ("late",
  ''' "C") becomes Contains, and ("late", "") becomes plain Equals.
  ''' </summary>
  Public Sub SetWhere_Notes_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion on Notes_TX regardless of any earlier criteria on the column.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_IsNull()
    m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Text is validated with IsDate and converted with CDate before use. A string IsDate rejects,
  ''' such as "abc", adds nothing. A parsable one is stored as a Date with the "DateTime" type and
  ''' _Equals, and without TruncDate set.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(value As String) '#6
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsDate(value) Then Exit Sub
    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Convenience overload that always passes True for TruncDateField, so both range ends are marked
  ''' for date truncation.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
    Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' There are three outcomes. If both ends parse, a Between criterion is built. If only StartValue
  ''' parses, an Equals on the start date is built. If StartValue is blank or unparsable, nothing is
  ''' built. EndValue may be Nothing or empty, which IsDate rejects, so a one-sided call degrades to
  ''' an Equals on the start value.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
    ' Both values are converted with CDate only after both pass IsDate, so neither conversion can
    ' throw here. The criterion is filled in through the object NewQueryCriteria returns, and
    ' tmpCrit is a local variable, so it is not kept after the method ends.
    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
      Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
      With tmpCrit
        .colname = "Creat_DT"
        .value = CDate(StartValue)
        .Endvalue = CDate(EndValue)
        .op = DataqueryOps.Between
        .TruncDate = TruncDateField
      End With
    ElseIf IsDate(StartValue) Then
      Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
      With tmpCrit
        .colname = "Creat_DT"
        .value = CDate(StartValue)
        .op = DataqueryOps._Equals
        .TruncDate = TruncDateField
        .DataType = "DateTime"
      End With
    End If
  End Sub

  ''' <summary>
  ''' Builds an Equals criterion with TruncDate fixed to True and DataType "DateTime". It differs
  ''' from SetWhere_Creat_DT_Equals, which goes through AddCriteria and leaves TruncDate unset.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsDate(value) Then Exit Sub
    Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
    With tmpCrit
      .colname = "Creat_DT"
      .value = CDate(value)
      .op = DataqueryOps._Equals
      .TruncDate = True
      .DataType = "DateTime"
    End With
  End Sub

  ''' <summary>
  ''' Takes a Date, not a string, so there is no parsing and no blank check. Passing Nothing gives
  ''' Date's default value, and that value is used as the lower bound.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Adds a DateTime-typed IsNull criterion on Creat_DT on every call, with String.Empty in the
  ''' value slot.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Text column with the standard string gate. " x " is stored with its spaces, and "  " is
  ''' ignored.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(value As String) '#7
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Creat_BY_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Creat_BY_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Creat_BY_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Code table as in the other dispatchers: "C", "E"/empty/Nothing, "SW", "EW", "ENC". Codes are
  ''' compared exactly with =, and anything unmatched is dropped.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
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
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Creat_BY with no input check, since there is no input.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IsNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Same validation as the Creat_DT Equals method: IsDate gates CDate. An unparsable string is
  ''' silently skipped rather than raising an error.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(value As String) '#8
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsDate(value) Then Exit Sub
    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Defaults TruncDateField to True and defers to the three-argument overload, so the branching
  ''' rules there apply unchanged.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
    Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Blank StartValue returns immediately. The checks that follow never call Trim on EndValue, so a
  ''' Nothing EndValue is safe here and simply leads to the start-only branch.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
    ' Between takes the start as value and the end as Endvalue in the order given. Nothing here
    ' swaps them if the end is earlier than the start.
    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
      Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
      With tmpCrit
        .colname = "Mod_DT"
        .value = CDate(StartValue)
        .Endvalue = CDate(EndValue)
        .op = DataqueryOps.Between
        .TruncDate = TruncDateField
      End With
    ElseIf IsDate(StartValue) Then
      Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
      With tmpCrit
        .colname = "Mod_DT"
        .value = CDate(StartValue)
        .op = DataqueryOps._Equals
        .TruncDate = TruncDateField
        .DataType = "DateTime"
      End With
    End If
  End Sub

  ''' <summary>
  ''' Fixed TruncDate True with the _Equals operator. Set through NewQueryCriteria, like the range
  ''' methods, rather than AddCriteria.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsDate(value) Then Exit Sub
    Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
    With tmpCrit
      .colname = "Mod_DT"
      .value = CDate(value)
      .op = DataqueryOps._Equals
      .TruncDate = True
      .DataType = "DateTime"
    End With
  End Sub

  ''' <summary>
  ''' No validation step: any Date value, including the type's default, becomes a GreaterThan bound
  ''' on Mod_DT.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Appends a DateTime IsNull criterion on Mod_DT.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Standard string Equals. The value reaches AddCriteria untrimmed and without the trailing True.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(value As String) '#9
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Mod_BY_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Mod_BY_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Mod_BY_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Same QueryOption dispatch as the other string columns. For example, ("adm", "EW") adds
  ''' EndsWith with the True flag.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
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
  End Sub

  ''' <summary>
  ''' Every call appends an IsNull test for Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IsNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Passes the text as given. There is no restriction to a fixed set of values, so case and
  ''' content are up to the caller.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(value As String) '#10
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Activ_YN_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Activ_YN_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Activ_YN_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Dispatcher for Activ_YN. ("Y", "ENC") adds Equals with the True flag, while ("Y", "E") adds
  ''' Equals without it.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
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
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion on Activ_YN with no conditions.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on the full address text. The value is not split or normalised before it is
  ''' passed on.
  ''' </summary>
  Public Sub SetWhere_Address_TX_Equals(value As String) '#11
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Partial address searches go through here with the True flag. Only an empty or whitespace value
  ''' is rejected.
  ''' </summary>
  Public Sub SetWhere_Address_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Address_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Address_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Address_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Routes by QueryOption. A value made only of spaces exits before any branch, whatever code is
  ''' given.
  ''' </summary>
  Public Sub SetWhere_Address_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Address_TX.
  ''' </summary>
  Public Sub SetWhere_Address_TX_IsNull()
    m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Standard string gate: Nothing or whitespace is skipped, and any other text is compared for
  ''' equality as given.
  ''' </summary>
  Public Sub SetWhere_City_TX_Equals(value As String) '#12
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_City_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_City_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_City_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_City_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' The empty-code default is an exact Equals without the True flag. To get the flagged Equals,
  ''' the caller must pass "ENC" explicitly.
  ''' </summary>
  Public Sub SetWhere_City_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Unconditionally appends an IsNull criterion for City_TX.
  ''' </summary>
  Public Sub SetWhere_City_TX_IsNull()
    m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact match on State_TX without the True flag.
  ''' </summary>
  Public Sub SetWhere_State_TX_Equals(value As String) '#13
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_State_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_State_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_State_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_State_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Code-driven variant. A lowercase or unknown code that matches none of the literal branches
  ''' adds no criterion.
  ''' </summary>
  Public Sub SetWhere_State_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull test for State_TX.
  ''' </summary>
  Public Sub SetWhere_State_TX_IsNull()
    m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Zip_TX is handled as a "String", so leading zeros in a value such as "01234" are kept. No
  ''' numeric conversion happens here.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_Equals(value As String) '#14
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Zip_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  ''' <summary>
  ''' A StartsWith search on a prefix such as "012" adds one criterion with the True flag.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Zip_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Zip_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Same dispatch table. ("012", "SW") adds StartsWith, and ("012", Nothing) adds plain Equals
  ''' because Nothing equals String.Empty under =.
  ''' </summary>
  Public Sub SetWhere_Zip_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Zip_TX.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_IsNull()
    m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on Country_TX as supplied. Whitespace-only input is dropped.
  ''' </summary>
  Public Sub SetWhere_Country_TX_Equals(value As String) '#15
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Country_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Country_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Country_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Country_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Dispatches on QueryOption with the shared code table. Unmatched codes add nothing.
  ''' </summary>
  Public Sub SetWhere_Country_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Country_TX.
  ''' </summary>
  Public Sub SetWhere_Country_TX_IsNull()
    m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Stored as a "String" type, so no numeric check applies. Any non-blank text is compared with
  ''' Equals.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_Equals(value As String) '#16
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Ref_Address_CD_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Ref_Address_CD_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Ref_Address_CD_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Maps the option code to an operator as in the other string dispatchers. A blank value exits
  ''' first.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Ref_Address_CD.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_IsNull()
    m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Phone columns are treated as text. The value is matched exactly, punctuation included, with no
  ''' reformatting.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_Equals(value As String) '#17
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Contains with the True flag suits partial digit searches. Only a blank value is refused.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Home_Phone_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Home_Phone_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Home_Phone_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Shared code table. For example, ("555", "C") adds Contains, and ("555", "") adds plain Equals.
  ''' </summary>
  Public Sub SetWhere_Home_Phone(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Home_Phone.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_IsNull()
    m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Same text handling as Home_Phone. The value reaches AddCriteria unchanged and untrimmed.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_Equals(value As String) '#18
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Cell_Phone_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Cell_Phone_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Cell_Phone_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Cell_Phone_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Dispatches on QueryOption. Any code outside "C", "E", "SW", "EW", "ENC" or empty leaves the
  ''' query unchanged.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Cell_Phone.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_IsNull()
    m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on Fax_Phone without the True flag.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_Equals(value As String) '#19
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Fax_Phone_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Fax_Phone_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Fax_Phone_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Fax_Phone_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Code-driven variant for Fax_Phone with the standard mapping.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Fax_Phone.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_IsNull()
    m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on Email_TX. The value is not lowercased or validated as an address here.
  ''' </summary>
  Public Sub SetWhere_Email_TX_Equals(value As String) '#20
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Email_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Email_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  ''' <summary>
  ''' An EndsWith search, for example on a domain suffix, adds one criterion with the True flag.
  ''' </summary>
  Public Sub SetWhere_Email_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Email_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Standard dispatch. ("x", "EW") adds EndsWith, and ("x", "ENC") adds flagged Equals.
  ''' </summary>
  Public Sub SetWhere_Email_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Email_TX.
  ''' </summary>
  Public Sub SetWhere_Email_TX_IsNull()
    m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Plain Equals on the Web_TX text as given.
  ''' </summary>
  Public Sub SetWhere_Web_TX_Equals(value As String) '#21
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Web_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Web_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Web_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Web_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Same option table as the other dispatchers, and a blank value short-circuits.
  ''' </summary>
  Public Sub SetWhere_Web_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Web_TX.
  ''' </summary>
  Public Sub SetWhere_Web_TX_IsNull()
    m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Type code is handled as "String" text, so no numeric or list validation is done.
  ''' </summary>
  Public Sub SetWhere_Mfg_Type_CD_Equals(value As String) '#22
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Mfg_Type_CD_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Mfg_Type_CD_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Mfg_Type_CD_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Mfg_Type_CD_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Dispatches by code. ("A", "E") and ("A", "") both give plain Equals.
  ''' </summary>
  Public Sub SetWhere_Mfg_Type_CD(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Mfg_Type_CD.
  ''' </summary>
  Public Sub SetWhere_Mfg_Type_CD_IsNull()
    m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on Name_TX, which is a separate column from Vendor_Name_TX above. Setting one
  ''' does not affect the other.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(value As String) '#23
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Name_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Name_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Name_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Standard dispatcher for Name_TX. Codes are matched literally.
  ''' </summary>
  Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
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
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Name_TX.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Same three gates as Vendor_ID: blank, non-numeric, then zero. "3" becomes a Decimal 3 Equals
  ''' criterion, while "0" and "x" add nothing.
  ''' </summary>
  Public Sub SetWhere_Default_Terms_ID_Equals(value As String) '#24
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    If CDbl(value) = 0 Then Exit Sub
    m_DataQuery.AddCriteria("Default_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' The numeric check is the only gate: "0" is accepted, and the text itself is passed with the
  ''' "Decimal" type name.
  ''' </summary>
  Public Sub SetWhere_Default_Terms_ID_GreaterThan(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    m_DataQuery.AddCriteria("Default_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Appends a Decimal IsNull criterion on Default_Terms_ID. This is the way to select rows without
  ''' a value, since Equals refuses zero.
  ''' </summary>
  Public Sub SetWhere_Default_Terms_ID_IsNull()
    m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Blank, non-numeric and zero inputs exit. Otherwise CDec converts the text, so "12.0" is stored
  ''' as Decimal 12.0.
  ''' </summary>
  Public Sub SetWhere_Address_ID_Equals(value As String) '#25
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    If CDbl(value) = 0 Then Exit Sub
    m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' GreaterThan keeps the raw string, unlike Equals, which converts it. " 5" passes IsNumeric and
  ''' is forwarded with its space.
  ''' </summary>
  Public Sub SetWhere_Address_ID_GreaterThan(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Appends a Decimal IsNull criterion on Address_ID.
  ''' </summary>
  Public Sub SetWhere_Address_ID_IsNull()
    m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on Vendor_Account_TX as text.
  ''' </summary>
  Public Sub SetWhere_Vendor_Account_TX_Equals(value As String) '#26
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Vendor_Account_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Vendor_Account_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Vendor_Account_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Vendor_Account_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Shared code table for Vendor_Account_TX. A blank value or an unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_Vendor_Account_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Vendor_Account_TX.
  ''' </summary>
  Public Sub SetWhere_Vendor_Account_TX_IsNull()
    m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Accounting_Link_ID is handled as "String", unlike the Decimal *_ID columns, so no IsNumeric or
  ''' zero checks apply and "0" is a valid Equals value.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_Equals(value As String) '#27
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Dispatches like the other string columns. ("0", "E") adds an Equals on "0".
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Accounting_Link_ID.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_IsNull()
    m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' IsDate gates CDate, and an unparsable value adds nothing. The result is an untruncated
  ''' DateTime Equals.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_Equals(value As String) '#28
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsDate(value) Then Exit Sub
    m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Two-argument form: TruncDateField defaults to True before delegating.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_Range(StartValue As String, EndValue As String)
    Me.SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Between when both ends parse, Equals on the start when only the start parses, and nothing when
  ''' StartValue is blank or unparsable.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
    ' AndAlso ensures CDate on either value runs only after both pass IsDate.
    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
      Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
      With tmpCrit
        .colname = "Last_Sync_DT"
        .value = CDate(StartValue)
        .Endvalue = CDate(EndValue)
        .op = DataqueryOps.Between
        .TruncDate = TruncDateField
      End With
    ElseIf IsDate(StartValue) Then
      Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
      With tmpCrit
        .colname = "Last_Sync_DT"
        .value = CDate(StartValue)
        .op = DataqueryOps._Equals
        .TruncDate = TruncDateField
        .DataType = "DateTime"
      End With
    End If
  End Sub

  ''' <summary>
  ''' Equals with TruncDate forced to True, set through NewQueryCriteria like the range methods.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_DateTrunc(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsDate(value) Then Exit Sub
    Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
    With tmpCrit
      .colname = "Last_Sync_DT"
      .value = CDate(value)
      .op = DataqueryOps._Equals
      .TruncDate = True
      .DataType = "DateTime"
    End With
  End Sub

  ''' <summary>
  ''' Accepts a Date directly, so no parsing or blank check is done. The value is used as given.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_GreaterThan(value As Date)
    m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Appends a DateTime IsNull criterion on Last_Sync_DT.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_IsNull()
    m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on Import_Username_TX text.
  ''' </summary>
  Public Sub SetWhere_Import_Username_TX_Equals(value As String) '#29
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Import_Username_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Import_Username_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Import_Username_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Import_Username_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Standard option-code dispatch for Import_Username_TX.
  ''' </summary>
  Public Sub SetWhere_Import_Username_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Import_Username_TX.
  ''' </summary>
  Public Sub SetWhere_Import_Username_TX_IsNull()
    m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Handled like every other string column. The value passes to AddCriteria as given with the
  ''' _Equals operator.
  ''' </summary>
  Public Sub SetWhere_Import_Password_TX_Equals(value As String) '#30
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Import_Password_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Import_Password_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Import_Password_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Import_Password_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Standard option-code dispatch for Import_Password_TX. A blank value exits before any branch.
  ''' </summary>
  Public Sub SetWhere_Import_Password_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Import_Password_TX.
  ''' </summary>
  Public Sub SetWhere_Import_Password_TX_IsNull()
    m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Exact Equals on Import_Code_TX text.
  ''' </summary>
  Public Sub SetWhere_Import_Code_TX_Equals(value As String) '#31
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Import_Code_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.Contains, True)
  End Sub

  Public Sub SetWhere_Import_Code_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Import_Code_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Import_Code_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Standard option-code dispatch for Import_Code_TX.
  ''' </summary>
  Public Sub SetWhere_Import_Code_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Appends an IsNull criterion for Import_Code_TX.
  ''' </summary>
  Public Sub SetWhere_Import_Code_TX_IsNull()
    m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' Same Decimal Equals gates as Vendor_ID. "7" adds Decimal 7, while "0", "" and "abc" add
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_Default_PayTo_Vendor_ID_Equals(value As String) '#32
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    If CDbl(value) = 0 Then Exit Sub
    m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' No zero check, and the raw string is forwarded. "0" therefore adds "greater than 0" on
  ''' Default_PayTo_Vendor_ID.
  ''' </summary>
  Public Sub SetWhere_Default_PayTo_Vendor_ID_GreaterThan(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
    If Not IsNumeric(value) Then Exit Sub
    m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Appends a Decimal IsNull criterion on Default_PayTo_Vendor_ID. Since Equals rejects zero, this
  ''' is the way to select rows with no value.
  ''' </summary>
  Public Sub SetWhere_Default_PayTo_Vendor_ID_IsNull()
    m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub


End Class
