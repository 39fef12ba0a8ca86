' Builds filter conditions on a data query inherited from BaseQueryHelper, with one group of
' SetWhere methods for each column: Scale_Label_Mapping_ID, the text columns, and the Creat_DT and
' Mod_DT date columns. Each method either hands AddCriteria a column name, a value, a type tag and
' an operator, or takes a criterion from NewQueryCriteria and fills in its fields. Blank or
' unparsable input makes a method return without adding anything, so a caller can call every
' setter and only the usable values add conditions. Conditions build up on the shared inherited
' query in the order the setters are called. Nothing here clears them or runs the query.
Imports GalriVik

''' <summary>
''' Holds no state of its own. Every method works on the query object it inherits, reached as
''' m_DataQuery or, in the IN_List methods, through the DataQuery property.
''' </summary>
Public Class ScaleLabelMappingQueryHelper
    Inherits BaseQueryHelper

  ''' <summary>
  ''' Adds an equality filter on the numeric ID and ignores input that cannot stand for a real ID.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Mapping_ID_Equals(ByVal value As String)
    ' Each OrElse short-circuits, so Trim never runs on Nothing and CDbl never runs on non-numeric
    ' text. A value of "0" or "0.0" gives CDbl = 0 and is skipped, so zero never becomes a filter.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
      Return
    Else
      ' The value is converted with CDec before it is passed on. For example, " 12 " passes the
      ' checks and goes to the query as the Decimal 12, not as text.
      Me.m_DataQuery.AddCriteria("Scale_Label_Mapping_ID", CDec(value), "Decimal", DataqueryOps._Equals)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Unlike the Equals variant, this one does not reject zero, so "0" adds an ID greater-than-zero
  ''' condition.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Mapping_ID_GreaterThan(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
      Return
    Else
      ' The raw string is passed on with the "Decimal" type tag rather than a converted number, so
      ' turning it into a number is left to AddCriteria.
      Me.m_DataQuery.AddCriteria("Scale_Label_Mapping_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
      Return
    End If
  End Sub
  ''' <summary>
  ''' values must not be Nothing, because Count is read before anything else. An empty list adds no
  ''' IN condition.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Mapping_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      ' The criterion comes from NewQueryCriteria and has its fields set in place. No AddCriteria
      ' call is made, and no DataType is set on it.
      Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      criteria.colname = "Scale_Label_Mapping_ID"
      criteria.op = DataqueryOps.InQuery
      ' The caller's list object itself is assigned, not a copy of it.
      criteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' No operand is taken from the caller. String.Empty only fills the value argument of AddCriteria
  ''' for the null test.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Mapping_ID_IsNull()
    Me.m_DataQuery.AddCriteria("Scale_Label_Mapping_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Scale_Label_Mapping_ID_IsNotNull()
    Me.m_DataQuery.AddCriteria("Scale_Label_Mapping_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' Trim is used only to test for blank input. The untrimmed value is what goes into the
  ''' condition, so " A" and "A" give different filters.
  ''' </summary>
  Public Sub SetWhere_Item_Label_Format_TX_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps._Equals)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
  ''' argument, which the plain Equals variant leaves off.
  ''' </summary>
  Public Sub SetWhere_Item_Label_Format_TX_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps.Contains, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Item_Label_Format_TX_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Item_Label_Format_TX_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Sends the same column, value and operator as SetWhere_Item_Label_Format_TX_Equals. The only
  ''' difference is the trailing True argument.
  ''' </summary>
  Public Sub SetWhere_Item_Label_Format_TX_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Chooses the match operator from a short option code. A blank value adds nothing, whatever the
  ''' option. An unrecognised option such as "X" also falls through every branch and adds nothing.
  ''' </summary>
  Public Sub SetWhere_Item_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    ElseIf QueryOption = "C" Then
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps.Contains, True)
      Return
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps._Equals)
      Return
    ElseIf QueryOption = "SW" Then
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    ElseIf QueryOption = "EW" Then
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Builds an IN condition on Item_Label_Format_TX from a fixed list, the same way the ID list
  ''' method does. The strings are stored exactly as given.
  ''' </summary>
  Public Sub SetWhere_Item_Label_Format_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      criteria.colname = "Item_Label_Format_TX"
      criteria.op = DataqueryOps.InQuery
      criteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Adds a null test on the column. The "String" type tag is passed with an empty placeholder
  ''' value.
  ''' </summary>
  Public Sub SetWhere_Item_Label_Format_TX_IsNull()
    Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", String.Empty, "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Item_Label_Format_TX_IsNotNull()
    Me.m_DataQuery.AddCriteria("Item_Label_Format_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' Repeats the Item_Label_Format_TX pattern for Ref_Scale_CD: untrimmed value, type tag "String",
  ''' and plain Equals without the trailing True.
  ''' </summary>
  Public Sub SetWhere_Ref_Scale_CD_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals)
      Return
    End If
  End Sub
  Public Sub SetWhere_Ref_Scale_CD_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.Contains, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Ref_Scale_CD_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Ref_Scale_CD_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Ref_Scale_CD_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Option codes map as they do for the other text columns. "C" gives Contains, "E" or blank gives
  ''' Equals, "SW" gives StartsWith, "EW" gives EndsWith, "ENC" gives Equals with the True flag, and
  ''' anything else adds nothing.
  ''' </summary>
  Public Sub SetWhere_Ref_Scale_CD(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    ElseIf QueryOption = "C" Then
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.Contains, True)
      Return
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals)
      Return
    ElseIf QueryOption = "SW" Then
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    ElseIf QueryOption = "EW" Then
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Throws if values is Nothing, because Count is read first. An empty list adds no condition.
  ''' </summary>
  Public Sub SetWhere_Ref_Scale_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      criteria.colname = "Ref_Scale_CD"
      criteria.op = DataqueryOps.InQuery
      criteria.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Ref_Scale_CD_IsNull()
    Me.m_DataQuery.AddCriteria("Ref_Scale_CD", String.Empty, "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Ref_Scale_CD_IsNotNull()
    Me.m_DataQuery.AddCriteria("Ref_Scale_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' The Creat_BY setters follow the same skip-on-blank rule. Whitespace-only input such as "   "
  ''' trims to empty, so no condition is added.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
      Return
    End If
  End Sub
  Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Because the option checks run in order, "E" and an empty option always win over the later
  ''' "ENC" test.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    ElseIf QueryOption = "C" Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
      Return
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
      Return
    ElseIf QueryOption = "SW" Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    ElseIf QueryOption = "EW" Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      criteria.colname = "Creat_BY"
      criteria.op = DataqueryOps.InQuery
      criteria.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Creat_BY_IsNull()
    Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Creat_BY_IsNotNull()
    Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' IsDate and CDate both parse using the current culture, so the same text can be accepted or
  ''' read as a different day on a machine with other regional settings.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
    ' Text that is not a date is dropped silently rather than raising, just like blank input.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
      Return
    Else
      ' The parsed Date is compared as a full date and time, with no TruncDate flag. A stored
      ' value with a time part will only match if the times agree exactly.
      Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Shorthand that always turns TruncDate on for the range.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub
  ''' <summary>
  ''' Picks the condition from which inputs parse. Both dates give a Between range. A valid start
  ''' alone gives an Equals on the start date. A start that is blank or not a date adds nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    ' Only StartValue is checked for blank here. A Nothing or unparsable EndValue is not an error:
    ' IsDate returns False for it and the next branch uses the start date alone.
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
      Return
    ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
      Dim criteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      criteria.colname = "Creat_DT"
      ' Between carries both bounds on the same criterion, in value and Endvalue. DataType is not
      ' set in this branch, unlike the Equals branch below.
      criteria.value = CDate(StartValue)
      criteria.Endvalue = CDate(EndValue)
      criteria.op = DataqueryOps.Between
      criteria.TruncDate = TruncDateField
    ElseIf IsDate(StartValue) Then
      Dim criteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      criteria.colname = "Creat_DT"
      criteria.value = CDate(StartValue)
      criteria.op = DataqueryOps._Equals
      criteria.TruncDate = TruncDateField
      criteria.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' Like SetWhere_Creat_DT_Equals, but sets TruncDate to True on a criterion built by hand, since
  ''' AddCriteria has no parameter here to carry that flag.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
      Return
    Else
      Dim criteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      criteria.colname = "Creat_DT"
      criteria.value = CDate(value)
      criteria.op = DataqueryOps._Equals
      criteria.TruncDate = True
      criteria.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' Takes a Date, so no parsing or blank check happens. An unset Date argument is
  ''' DateTime.MinValue and still adds the condition.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
    Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
  End Sub
  Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
    Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LESSTHAN)
  End Sub
  ''' <summary>
  ''' The "DateTime" type tag goes with an empty placeholder value, as in the other null tests.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
    Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Creat_DT_IsNotNull()
    Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' The Mod_BY setters mirror the Creat_BY ones, column name aside.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
      Return
    End If
  End Sub
  Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' An unrecognised option, or one in a different case such as "sw", falls through to End If and
  ''' adds nothing, unless the project's Option Compare setting makes the comparison
  ''' case-insensitive.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    ElseIf QueryOption = "C" Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
      Return
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
      Return
    ElseIf QueryOption = "SW" Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    ElseIf QueryOption = "EW" Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      criteria.colname = "Mod_BY"
      criteria.op = DataqueryOps.InQuery
      criteria.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Mod_BY_IsNull()
    Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Mod_BY_IsNotNull()
    Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' Exact date-and-time match on Mod_DT. Use SetWhere_Mod_DT_DateTrunc to match on the calendar
  ''' day instead.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Defaults TruncDate to True, as the Creat_DT overload does.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub
  ''' <summary>
  ''' Follows the same branch rules as SetWhere_Creat_DT_Range: both dates give Between, a start
  ''' date alone gives Equals, and a blank or bad start adds nothing.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
      Return
    ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
      Dim criteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      criteria.colname = "Mod_DT"
      criteria.value = CDate(StartValue)
      criteria.Endvalue = CDate(EndValue)
      criteria.op = DataqueryOps.Between
      criteria.TruncDate = TruncDateField
    ElseIf IsDate(StartValue) Then
      Dim criteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      criteria.colname = "Mod_DT"
      criteria.value = CDate(StartValue)
      criteria.op = DataqueryOps._Equals
      criteria.TruncDate = TruncDateField
      criteria.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' The DateTrunc form sets TruncDate to True and the "DateTime" data type on a criterion from
  ''' NewQueryCriteria.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
      Return
    Else
      Dim criteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      criteria.colname = "Mod_DT"
      criteria.value = CDate(value)
      criteria.op = DataqueryOps._Equals
      criteria.TruncDate = True
      criteria.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' The Date parameter is passed as it is, so no culture-dependent parsing happens in this method.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
    Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
  End Sub
  Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
    Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LESSTHAN)
  End Sub
  Public Sub SetWhere_Mod_DT_IsNull()
    Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Mod_DT_IsNotNull()
    Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' Activ_YN is handled as free text. No Y or N values are enforced, so any non-blank string
  ''' becomes a condition.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
      Return
    End If
  End Sub
  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Option dispatch matches the other text columns. "ENC" is the only way to get the flagged
  ''' equality form from this method.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    ElseIf QueryOption = "C" Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
      Return
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
      Return
    ElseIf QueryOption = "SW" Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    ElseIf QueryOption = "EW" Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      criteria.colname = "Activ_YN"
      criteria.op = DataqueryOps.InQuery
      criteria.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Activ_YN_IsNull()
    Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Activ_YN_IsNotNull()
    Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
  End Sub
  ''' <summary>
  ''' Scale_Label_Format_TX uses the same text-filter pattern: blank input is ignored and the value
  ''' is passed untrimmed.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Format_TX_Equals(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps._Equals)
      Return
    End If
  End Sub
  Public Sub SetWhere_Scale_Label_Format_TX_Contains(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps.Contains, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Scale_Label_Format_TX_StartsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Scale_Label_Format_TX_EndsWith(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    End If
  End Sub
  Public Sub SetWhere_Scale_Label_Format_TX_EqualsNoCase(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    Else
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Unknown option codes add nothing, and a blank value returns before any option is looked at.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
      Return
    ElseIf QueryOption = "C" Then
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps.Contains, True)
      Return
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps._Equals)
      Return
    ElseIf QueryOption = "SW" Then
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps.STARTSWITH, True)
      Return
    ElseIf QueryOption = "EW" Then
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps.ENDSWITH, True)
      Return
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", value, "String", DataqueryOps._Equals, True)
      Return
    End If
  End Sub
  ''' <summary>
  ''' Like the other IN_List methods, it keeps a reference to the caller's list, so changes made to
  ''' that list later will show in the criterion.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Format_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
      criteria.colname = "Scale_Label_Format_TX"
      criteria.op = DataqueryOps.InQuery
      criteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null and not-null tests take no argument and add their condition on every call, so calling one
  ''' twice adds the condition twice.
  ''' </summary>
  Public Sub SetWhere_Scale_Label_Format_TX_IsNull()
    Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", String.Empty, "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Scale_Label_Format_TX_IsNotNull()
    Me.m_DataQuery.AddCriteria("Scale_Label_Format_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
  End Sub

End Class
