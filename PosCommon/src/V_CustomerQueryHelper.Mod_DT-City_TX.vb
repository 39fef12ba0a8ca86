' Builds the WHERE criteria for a customer query, one column and one comparison per public method,
' by adding entries to the query object through NewQueryCriteria or AddCriteria. String inputs
' that are Nothing, empty or only whitespace return at once without adding anything, so callers
' can pass raw form fields. Dates that arrive as strings are checked with IsDate before
' conversion, and unparseable text is ignored without an error. The methods share only the query
' object and need no particular call order. Each call adds its own criterion, and several calls
' build up the filter together.
Imports GalriVik


Partial Public Class V_CustomerQueryHelper
  Inherits BaseQueryHelper

  ''' <summary>
  ''' Turns a pair of date strings into one Mod_DT criterion. If the start and end both parse, it
  ''' adds a Between criterion. If only the start parses, it adds an equality test on the start
  ''' alone. If the start is blank, it adds nothing even when the end is valid. TruncDateField is
  ''' copied unchanged onto whichever criterion is built.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    ' Only StartValue is guarded here. EndValue may be Nothing, because IsDate(Nothing) returns
    ' False and that sends the call to the single-date branch below.
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
      Return
    End If
    ' IsDate and the CType conversion that follows both use Visual Basic's string-to-date rules.
    ' Example: a start that IsDate accepts with an end of "x" skips this branch, and the Else adds
    ' an equality on the start.
    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
      With m_DataQuery.NewQueryCriteria()
        .colname = "Mod_DT"
        ' value holds the lower bound and Endvalue the upper. The two are not compared or swapped,
        ' so a start later than the end is passed through as given.
        .value = CType(StartValue, Date)
        .Endvalue = CType(EndValue, Date)
        .op = DataqueryOps.Between
        .TruncDate = TruncDateField
      End With
    Else
      ' Reached when either string fails IsDate. If the start also fails, as with "abc", no
      ' criterion is added and the call quietly does nothing.
      If IsDate(StartValue) Then
        With m_DataQuery.NewQueryCriteria()
          .colname = "Mod_DT"
          .value = CType(StartValue, Date)
          .op = DataqueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = "DateTime"
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Equality on Mod_DT with TruncDate forced to True. This is the same criterion
  ''' SetWhere_Mod_DT_Range builds for a lone start date when its flag is True. Blank or unparseable
  ''' input adds nothing.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    If IsDate(value) Then
      With m_DataQuery.NewQueryCriteria()
        .colname = "Mod_DT"
        .value = CType(value, Date)
        .op = DataqueryOps._Equals
        .TruncDate = True
        .DataType = "DateTime"
      End With
    End If
  End Sub

  ''' <summary>
  ''' Takes a Date, so the caller does the parsing and no blank or IsDate check applies here. No
  ''' TruncDate flag is passed, unlike the range and DateTrunc methods.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Counterpart of the GreaterThan method. Calling both adds two separate criteria rather than one
  ''' Between criterion.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub
  ''' <summary>
  ''' Needs no argument. String.Empty goes in the value slot, and DataqueryOps.IsNull carries the
  ''' whole test; the same pattern serves IsNotNull.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_Mod_DT_IsNotNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' String filters on Activ_YN. Trim is used only to test for blankness. The original value,
  ''' spaces included, is what reaches AddCriteria, so " Y" is matched with its leading space.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria, while
  ''' plain Equals leaves it out.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
  End Sub


  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  ''' <summary>
  ''' Differs from SetWhere_Activ_YN_Equals only by the trailing True passed to AddCriteria. The
  ''' operator is still DataqueryOps._Equals.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' One entry point that picks the operator from a code: "C" for contains, "E" or empty for
  ''' equals, "SW" for starts with, "EW" for ends with, and "ENC" for equals with the trailing True.
  ''' Any other code, such as "X", matches no branch and adds nothing, with no error.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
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
  ''' Builds one InQuery criterion whose StaticInValues is the given list. An empty list adds
  ''' nothing. A Nothing list throws NullReferenceException at values.Count, since there is no null
  ''' guard. Entries are not trimmed or checked for blanks or duplicates.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count <= 0 Then Return
    ' This reaches the query through DataQuery, while the other methods use m_DataQuery. No
    ' DataType is set on this criterion.
    With DataQuery.NewQueryCriteria
      .colname = "Activ_YN"
      .op = DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub

  ''' <summary>
  ''' Unlike the text filters, the null tests have no value to guard, so each call always adds a
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_Activ_YN_IsNotNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' Equality on StoreLiveCloud_LastLocalUpdate_DT with no TruncDate flag, unlike the DateTrunc
  ''' variant below. Input that is blank or fails IsDate adds nothing.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    If IsDate(value) Then
      m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
    End If
  End Sub


  ''' <summary>
  ''' Two-argument overload that forwards with TruncDateField set to True, so callers that omit the
  ''' flag get TruncDate on the range or single-date criterion.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Same three-way logic as the Mod_DT range. If both strings parse, it adds one Between
  ''' criterion. If the start parses and the end is "", it adds an equality on the start with
  ''' DataType DateTime. If the start is "  ", it returns before any IsDate check.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
      Return
    End If
    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
      With m_DataQuery.NewQueryCriteria()
        .colname = "StoreLiveCloud_LastLocalUpdate_DT"
        .value = CType(StartValue, Date)
        .Endvalue = CType(EndValue, Date)
        .op = DataqueryOps.Between
        .TruncDate = TruncDateField
      End With
    Else
      ' Fallback for a start that parses without a usable end. Because the guard above already
      ' ruled out a blank start, this only adds nothing when the start itself is unparseable.
      If IsDate(StartValue) Then
        With m_DataQuery.NewQueryCriteria()
          .colname = "StoreLiveCloud_LastLocalUpdate_DT"
          .value = CType(StartValue, Date)
          .op = DataqueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = "DateTime"
        End With
      End If
    End If
  End Sub


  ''' <summary>
  ''' Equality with TruncDate fixed at True. It gives the same criterion as calling the range method
  ''' with a start and an unparseable end under the default flag.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    If IsDate(value) Then
      With m_DataQuery.NewQueryCriteria()
        .colname = "StoreLiveCloud_LastLocalUpdate_DT"
        .value = CType(value, Date)
        .op = DataqueryOps._Equals
        .TruncDate = True
        .DataType = "DateTime"
      End With
    End If
  End Sub

  ''' <summary>
  ''' Both comparison methods take Date values directly. Combining them adds two independent
  ''' criteria on this column.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub
  ''' <summary>
  ''' The column name is repeated as a literal in every method of this group. Renaming the column
  ''' means changing each occurrence.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
    m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
    m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' Email_TX filters use the same blank guard and operator set as the Activ_YN group. The value
  ''' goes to AddCriteria exactly as typed, so casing and inner spaces are kept.
  ''' </summary>
  Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
  End Sub


  Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  ''' <summary>
  ''' Same operator as Equals; only the trailing True passed to AddCriteria sets the two apart.
  ''' </summary>
  Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Example: value "ab" with "EW" yields one EndsWith criterion with the trailing True. With "ENC"
  ''' it yields an equality with True, and with "E" or "" an equality without it. A blank value
  ''' returns before QueryOption is looked at.
  ''' </summary>
  Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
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
  ''' A list of three addresses yields a single InQuery criterion, not three equality criteria. An
  ''' empty list returns before any criterion is created.
  ''' </summary>
  Public Sub SetWhere_Email_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria
      .colname = "Email_TX"
      .op = DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub

  ''' <summary>
  ''' The null tests skip the blank guard, so they can be combined with a text filter on the same
  ''' column. Each call adds its own criterion.
  ''' </summary>
  Public Sub SetWhere_Email_TX_IsNull()
    m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_Email_TX_IsNotNull()
    m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' Web_TX filters mirror the Email_TX group one for one, with only the column literal changed.
  ''' </summary>
  Public Sub SetWhere_Web_TX_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Web_TX_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
  End Sub


  Public Sub SetWhere_Web_TX_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Web_TX_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  ''' <summary>
  ''' Passes _Equals with the trailing True, matching the "ENC" branch of SetWhere_Web_TX.
  ''' </summary>
  Public Sub SetWhere_Web_TX_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' The codes are compared as whole strings, so "S" or "SWX" selects nothing. A whitespace-only
  ''' value is rejected even when the code is valid.
  ''' </summary>
  Public Sub SetWhere_Web_TX(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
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
  ''' The list is handed to StaticInValues as given, with no per-item checks.
  ''' </summary>
  Public Sub SetWhere_Web_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria
      .colname = "Web_TX"
      .op = DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub

  Public Sub SetWhere_Web_TX_IsNull()
    m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_Web_TX_IsNotNull()
    m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' CreateName filters follow the same pattern. A value of only spaces, such as "   ", adds no
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_CreateName_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_CreateName_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
  End Sub


  Public Sub SetWhere_CreateName_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_CreateName_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  ''' <summary>
  ''' Identical to SetWhere_CreateName_Equals except for the trailing True.
  ''' </summary>
  Public Sub SetWhere_CreateName_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' Calling this once with "C" and once with "SW" adds two criteria on CreateName. Neither call
  ''' replaces the other.
  ''' </summary>
  Public Sub SetWhere_CreateName(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Count &lt;= 0 can only be true for an empty list. A Nothing list fails earlier, at the Count
  ''' access itself.
  ''' </summary>
  Public Sub SetWhere_CreateName_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria
      .colname = "CreateName"
      .op = DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub

  Public Sub SetWhere_CreateName_IsNull()
    m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_CreateName_IsNotNull()
    m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' ModName filters repeat the CreateName group with the column literal changed.
  ''' </summary>
  Public Sub SetWhere_ModName_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_ModName_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
  End Sub


  Public Sub SetWhere_ModName_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_ModName_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_ModName_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' The branch order matters for an empty code: the "E" test comes before "ENC", so "" gives plain
  ''' equality without the trailing True.
  ''' </summary>
  Public Sub SetWhere_ModName(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    If QueryOption = "C" Then
      m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Builds the same InQuery shape as the other IN_List methods, with colname set to "ModName".
  ''' </summary>
  Public Sub SetWhere_ModName_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria
      .colname = "ModName"
      .op = DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub

  Public Sub SetWhere_ModName_IsNull()
    m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_ModName_IsNotNull()
    m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' Address_TX filters keep the guard-then-add pattern. A value with inner spaces, such as "a b",
  ''' passes the guard and is sent unchanged.
  ''' </summary>
  Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
  End Sub

  Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
  End Sub


  Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

  ''' <summary>
  ''' An unrecognised code, or a blank value, adds no criterion. Callers that need to know a filter
  ''' was applied must validate the code themselves.
  ''' </summary>
  Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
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
  ''' The InQuery criterion carries no DataType, unlike the AddCriteria calls, which pass "String".
  ''' </summary>
  Public Sub SetWhere_Address_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria
      .colname = "Address_TX"
      .op = DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub

  Public Sub SetWhere_Address_TX_IsNull()
    m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_Address_TX_IsNotNull()
    m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' City_TX filters run through the same blank check. A value of "" or Nothing returns before
  ''' AddCriteria.
  ''' </summary>
  Public Sub SetWhere_City_TX_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Contains with the trailing True. For example, "ville" adds one criterion on City_TX.
  ''' </summary>
  Public Sub SetWhere_City_TX_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
  End Sub


  Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub

  Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub

  ''' <summary>
  ''' Last of the City_TX methods. It passes _Equals with the trailing True, unlike
  ''' SetWhere_City_TX_Equals above.
  ''' </summary>
  Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
      Return
    End If
    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
  End Sub

End Class
