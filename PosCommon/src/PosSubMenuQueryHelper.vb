' Builds up filter criteria, one column at a time, on the query state that this class inherits
' from BaseQueryHelper. The columns are ID, Menu_ID, STUFF_WE_SELL_ID, NAME, ITEM_ID,
' PIC_PATHNAME, Color_TX, change_dt, Store_ID, Activ_YN, Control_Name_TX and Sub_Menu_Header_ID.
' The constructor fixes the sort column. A caller then invokes any number of SetWhere methods, and
' each call whose input passes its checks adds criteria to the shared query object. Numeric
' columns turn text into Decimal equality, greater-than, IN-list and null tests. Text columns add
' equals, contains, starts-with, ends-with and a flagged equals, and the date column builds
' equality, between and bound criteria. Input that is Nothing, blank or fails the numeric or date
' check is ignored without raising.
Imports GalriVik

Public Class PosSubMenuQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' OrderBy is set before any criterion exists, and nothing in this class reads it again, so a
    ''' caller may overwrite it after construction.
    ''' </summary>
    Public Sub New()
        Me.OrderBy = "ID"
    End Sub


    ''' <summary>
    ''' An exact match is added only for non-blank, numeric, nonzero text. "42" becomes the Decimal
    ''' 42, while "0", "   ", "x7" or Nothing add nothing, so this method can never search for zero.
    ''' The AndAlso order matters: Trim runs only after the Nothing test and CDbl only after
    ''' IsNumeric, so none of those inputs throws.
    ''' </summary>
    Public Sub SetWhere_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here, and the raw string is passed with the
    ''' "Decimal" type name instead of a converted Decimal. So "0" adds ID greater than 0.
    ''' </summary>
    Public Sub SetWhere_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("ID", value, "Decimal", DataqueryOps.greaterthan)
      End If
    End Sub

    ''' <summary>
    ''' Count is read first, so values must not be Nothing, and an empty list adds nothing. The
    ''' criterion comes from the base class's DataQuery property, not the m_DataQuery field the
    ''' other methods use. It is filled in place with no AddCriteria call, and the strings go
    ''' through unchecked, with no DataType set.
    ''' </summary>
    Public Sub SetWhere_ID_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "ID"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    ''' <summary>
    ''' This takes no input, so it adds a criterion on every call. String.Empty only fills the value
    ''' argument, since a null test has no operand.
    ''' </summary>
    Public Sub SetWhere_ID_IsNull()
       Me.m_DataQuery.AddCriteria("ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_ID_IsNotNull()
       Me.m_DataQuery.AddCriteria("ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' This uses the same guard as SetWhere_ID_Equals. "7.0" passes and becomes 7, and "-3" passes
    ''' too, because only zero is excluded. Any text that CDbl maps to zero, such as "0.00", is
    ''' dropped.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("Menu_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' Negative and zero text both pass IsNumeric and are forwarded as given, so "-1" adds Menu_ID
    ''' greater than -1.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("Menu_ID", value, "Decimal", DataqueryOps.greaterthan)
      End If
    End Sub

    ''' <summary>
    ''' Entries are kept exactly as given, including duplicates and blank strings. The blank check
    ''' of the single-value methods does not apply to the list.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "Menu_ID"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_Menu_ID_IsNull()
       Me.m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Calling both IsNull and IsNotNull for one column adds two criteria, because nothing here
    ''' removes or replaces an earlier criterion on the same column.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_IsNotNull()
       Me.m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' This applies the numeric guard: the value must be non-blank and numeric, and CDbl must not
    ''' give zero. Only then is it converted to Decimal for the equality test.
    ''' </summary>
    Public Sub SetWhere_STUFF_WE_SELL_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' As with the other GreaterThan methods, the value reaches AddCriteria as text, not as the
    ''' Decimal the Equals variant builds.
    ''' </summary>
    Public Sub SetWhere_STUFF_WE_SELL_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", value, "Decimal", DataqueryOps.greaterthan)
      End If
    End Sub

    ''' <summary>
    ''' The list is attached to the criterion as-is, with no numeric check on its entries.
    ''' </summary>
    Public Sub SetWhere_STUFF_WE_SELL_ID_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "STUFF_WE_SELL_ID"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_STUFF_WE_SELL_ID_IsNull()
       Me.m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_STUFF_WE_SELL_ID_IsNotNull()
       Me.m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Blankness is tested on the trimmed text, but the untrimmed value is the one stored, so " Bob
    ''' " is matched with its spaces. This is the only NAME operator that passes no fifth argument
    ''' to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_NAME_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps._Equals)
      End If
    End Sub

    Public Sub SetWhere_NAME_Contains(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
        ' argument.
        Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps.contains, True)
      End If
    End Sub

    Public Sub SetWhere_NAME_StartsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps.startswith, True)
      End If
    End Sub

    Public Sub SetWhere_NAME_EndsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps.endswith, True)
      End If
    End Sub

    ''' <summary>
    ''' This is the same as SetWhere_NAME_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_NAME_EqualsNoCase(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps._Equals, True)
      End If
    End Sub

    ''' <summary>
    ''' Dispatches on a short option code: "C" means contains, "E" means equals without the flag,
    ''' "SW" means starts-with, "EW" means ends-with, and "ENC" means equals with the flag. An empty
    ''' option is caught by the "E" branch first, and so is Nothing, since VB's = treats Nothing as
    ''' an empty string. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_NAME(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
          If QueryOption = "C" Then
             Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps.contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
             Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps.startswith, True)
          ElseIf QueryOption = "EW" Then
             Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps.endswith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("NAME", value, "String", DataqueryOps._Equals, True)
          End If
       End If
    End Sub

    ''' <summary>
    ''' As with the numeric IN lists, blank strings in the list are kept as entries.
    ''' </summary>
    Public Sub SetWhere_NAME_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "NAME"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    ''' <summary>
    ''' The null test is typed "String" here, matching the column, while the numeric columns pass
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_NAME_IsNull()
       Me.m_DataQuery.AddCriteria("NAME", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_NAME_IsNotNull()
       Me.m_DataQuery.AddCriteria("NAME", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    Public Sub SetWhere_ITEM_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("ITEM_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
      End If
    End Sub

    Public Sub SetWhere_ITEM_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("ITEM_ID", value, "Decimal", DataqueryOps.greaterthan)
      End If
    End Sub

    Public Sub SetWhere_ITEM_ID_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "ITEM_ID"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_ITEM_ID_IsNull()
       Me.m_DataQuery.AddCriteria("ITEM_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_ITEM_ID_IsNotNull()
       Me.m_DataQuery.AddCriteria("ITEM_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' The path text is compared exactly as given. No separator or case normalisation happens
    ''' before it reaches the criterion.
    ''' </summary>
    Public Sub SetWhere_PIC_PATHNAME_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps._Equals)
      End If
    End Sub

    Public Sub SetWhere_PIC_PATHNAME_Contains(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps.contains, True)
      End If
    End Sub

    Public Sub SetWhere_PIC_PATHNAME_StartsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps.startswith, True)
      End If
    End Sub

    Public Sub SetWhere_PIC_PATHNAME_EndsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps.endswith, True)
      End If
    End Sub

    Public Sub SetWhere_PIC_PATHNAME_EqualsNoCase(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps._Equals, True)
      End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_NAME. ("img", "SW") adds a starts-with criterion
    ''' carrying the True flag, while ("img", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_PIC_PATHNAME(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
          If QueryOption = "C" Then
             Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps.contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
             Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps.startswith, True)
          ElseIf QueryOption = "EW" Then
             Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps.endswith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("PIC_PATHNAME", value, "String", DataqueryOps._Equals, True)
          End If
       End If
    End Sub

    ''' <summary>
    ''' The value check is skipped here, so a path list containing "" passes that entry through.
    ''' </summary>
    Public Sub SetWhere_PIC_PATHNAME_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "PIC_PATHNAME"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_PIC_PATHNAME_IsNull()
       Me.m_DataQuery.AddCriteria("PIC_PATHNAME", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_PIC_PATHNAME_IsNotNull()
       Me.m_DataQuery.AddCriteria("PIC_PATHNAME", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' A blank value adds no criterion, so an empty color filter is treated the same as no filter.
    ''' </summary>
    Public Sub SetWhere_Color_TX_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
      End If
    End Sub

    Public Sub SetWhere_Color_TX_Contains(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.contains, True)
      End If
    End Sub

    Public Sub SetWhere_Color_TX_StartsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.startswith, True)
      End If
    End Sub

    Public Sub SetWhere_Color_TX_EndsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.endswith, True)
      End If
    End Sub

    Public Sub SetWhere_Color_TX_EqualsNoCase(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End Sub

    ''' <summary>
    ''' Nothing or an empty QueryOption gives the flagless equality, the same result as
    ''' SetWhere_Color_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Color_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
          If QueryOption = "C" Then
             Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
             Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.startswith, True)
          ElseIf QueryOption = "EW" Then
             Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.endswith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
          End If
       End If
    End Sub

    Public Sub SetWhere_Color_TX_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "Color_TX"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_Color_TX_IsNull()
       Me.m_DataQuery.AddCriteria("Color_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Color_TX_IsNotNull()
       Me.m_DataQuery.AddCriteria("Color_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Accepts any text that IsDate recognises and converts it with CType to a Date. Unlike the
    ''' numeric Equals methods, there is no exclusion of a zero-like value, and AddCriteria receives
    ''' no truncation setting, unlike SetWhere_change_dt_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_change_dt_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsDate(value) Then
         Me.m_DataQuery.AddCriteria("change_dt", CType(value, Date), "DateTime", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' Passes True for TruncDateField, so the two-argument form always asks for truncation.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
      Me.SetWhere_change_dt_Range(StartValue, EndValue, true)
    End Sub

    ''' <summary>
    ''' Only StartValue decides whether anything is added. A blank or Nothing start adds nothing,
    ''' even when EndValue is a valid date, and a non-blank start that is not a date also skips both
    ''' branches. With both dates valid, a between criterion carries the start and end. If only the
    ''' start is valid, the range collapses to equality on the start date; this happens when
    ''' EndValue is blank, Nothing or unparsable, since IsDate returns False for each.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
       If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
          If IsDate(StartValue) AndAlso IsDate(EndValue) Then
             Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
             qc.colname = "change_dt"
             qc.value = CType(StartValue, Date)
             qc.Endvalue = CType(EndValue, Date)
             qc.op = DataqueryOps.between
             qc.TruncDate = TruncDateField
          ElseIf IsDate(StartValue) Then
             Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
             qc.colname = "change_dt"
             qc.value = CType(StartValue, Date)
             qc.op = DataqueryOps._Equals
             qc.TruncDate = TruncDateField
             qc.DataType = "DateTime"
          End If
       End If
    End Sub

    ''' <summary>
    ''' Gives the same criterion as the start-only case of the range method with TruncDateField
    ''' True, but from a single value.
    ''' </summary>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
         Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
         qc.colname = "change_dt"
         qc.value = CType(value, Date)
         qc.op = DataqueryOps._Equals
         qc.TruncDate = True
         qc.DataType = "DateTime"
      End If
    End Sub

    ''' <summary>
    ''' The argument is already a Date, so no parsing or validation happens. Because Date is a value
    ''' type, a Nothing argument arrives as Date.MinValue and is added like any other date.
    ''' </summary>
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date)
	   Me.m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.greaterthan)
    End Sub

    ''' <summary>
    ''' This also takes a typed Date. Pairing it with GreaterThan gives two separate bound criteria,
    ''' where the range method builds a single between criterion.
    ''' </summary>
    Public Sub SetWhere_change_dt_LessThan(ByVal value As Date)
	   Me.m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.lessthan)
    End Sub

    ''' <summary>
    ''' Like the other null tests, it takes no input and adds a criterion on every call. The type
    ''' name here is "DateTime".
    ''' </summary>
    Public Sub SetWhere_change_dt_IsNull()
       Me.m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_change_dt_IsNotNull()
       Me.m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' A Store_ID of "0" adds nothing, so this method cannot select rows with a zero store;
    ''' GreaterThan with "0" or IsNull are the only ways shown to filter around zero.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' Zero and negative text are accepted, for example "0" adds Store_ID greater than 0.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.greaterthan)
      End If
    End Sub

    ''' <summary>
    ''' An empty list adds no criterion at all, so the query is then not restricted by Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "Store_ID"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
       Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
       Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Activ_YN is treated as a text column, so any non-blank text is accepted here, not only
    ''' particular letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
      End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
      End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
      End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
      End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End Sub

    ''' <summary>
    ''' With option "ENC", "y" is passed with the True flag. With "E" or an empty option, it is
    ''' passed without the flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
          If QueryOption = "C" Then
             Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
             Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
          ElseIf QueryOption = "EW" Then
             Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
          End If
       End If
    End Sub

    ''' <summary>
    ''' The strings are used as given, so "Y" and "y" stay distinct entries.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "Activ_YN"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
       Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
       Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' This is an exact match with no trailing flag. Leading and trailing spaces in the value are
    ''' kept, even though the blank check trims them.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
      End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_Contains(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
        Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.contains, True)
      End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_StartsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.startswith, True)
      End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_EndsWith(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.endswith, True)
      End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_EqualsNoCase(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End Sub

    ''' <summary>
    ''' Codes are compared exactly, so "c" or "sw" match no branch under the default binary string
    ''' comparison and add nothing.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
          If QueryOption = "C" Then
             Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
             Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.startswith, True)
          ElseIf QueryOption = "EW" Then
             Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.endswith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
             Me.m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
          End If
       End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "Control_Name_TX"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_IsNull()
       Me.m_DataQuery.AddCriteria("Control_Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Control_Name_TX_IsNotNull()
       Me.m_DataQuery.AddCriteria("Control_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Follows the numeric Equals guard, so "5" becomes 5, while "0", blank or non-numeric text is
    ''' dropped.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("Sub_Menu_Header_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' The text goes through without conversion, as in the other GreaterThan methods, so "3.5" is
    ''' stored as the string "3.5".
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())  AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.greaterthan)
      End If
    End Sub

    ''' <summary>
    ''' Nothing for values throws on the Count read. Callers should pass an empty list instead to
    ''' add no criterion.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IN_List(ByVal values As List(Of String))
       If values.Count > 0 Then
          Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
          qc.colname = "Sub_Menu_Header_ID"
          qc.op = DataqueryOps.InQuery
          qc.StaticInValues = values
       End If
    End Sub

    Public Sub SetWhere_Sub_Menu_Header_ID_IsNull()
       Me.m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' The type name "Decimal" is paired with String.Empty only to fill AddCriteria's value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IsNotNull()
       Me.m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


End Class
