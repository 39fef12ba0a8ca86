' Collects search conditions for a query over inventory-in records by adding criteria, one column
' at a time, to the m_DataQuery object inherited from BaseQueryHelper. Each SetWhere method that
' takes text checks it first and adds nothing when it is blank, not numeric or not a date, so a
' caller can pass raw form fields without checking them. Numeric columns get Equals, GreaterThan
' and IsNull forms. Date columns also get Range and DateTrunc forms, which fill a criterion object
' directly. Text columns get pattern forms and a dispatcher driven by a short option code. Nothing
' here runs the query or reads results; every method only writes to the shared m_DataQuery.
Imports GalriVik

''' <summary>
''' Has no fields of its own, so every method writes to the same inherited m_DataQuery, and one
''' instance carries whatever set of conditions the caller has built so far.
''' </summary>
Public Class InventoryInQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Empty constructor; any setup of m_DataQuery comes from the base class's parameterless
    ''' constructor, which Visual Basic calls implicitly before this body runs.
    ''' </summary>
    Public Sub New()
    End Sub
#Region "Search Criteria"
#Region "Inventory_In_ID "
    ''' <summary>
    ''' The guard relies on OrElse short-circuiting: Is Nothing is tested before .Trim so a Nothing
    ''' value exits instead of throwing, and IsNumeric is tested before CDbl so text such as "abc"
    ''' exits instead of raising a cast error. A value that parses to zero, such as "0" or "0.00",
    ''' also exits, so zero here means "no filter". " 42 " passes, because IsNumeric and CDec
    ''' tolerate surrounding spaces, and is added as 42D.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_In_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike Equals there is no zero check, so "0" does add a criterion. The value is passed as
    ''' the caller's original string rather than a CDec result, with only the "Decimal" label giving
    ''' its type.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_In_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Takes no input and adds the criterion on every call; String.Empty only fills the value
    ''' argument, which an IsNull test has no operand for.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_In_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Item_ID "
    ''' <summary>
    ''' Example: "1005" passes every check and adds Item_ID equal to 1005D. "-3" is numeric and
    ''' nonzero, so it is added too, because the sign is not screened.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Example: "-1" is numeric, so it is added unchanged as the text "-1". "" and "   " exit at
    ''' the blank check before IsNumeric runs.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds the null test for Item_ID with no input check, the same way as the other IsNull methods
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Inventory_Receive_Dtl_ID "
    ''' <summary>
    ''' Nothing requires a whole number: "1.5" passes IsNumeric, is nonzero, and is added as 1.5D.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Any numeric text, including "0", adds a greater-than criterion on this detail ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Qty_NR "
    ''' <summary>
    ''' Because zero is screened out, an equality filter of "0" on Qty_NR adds nothing. To select
    ''' rows with a quantity above zero, call GreaterThan with "0", which has no zero check.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Example: "0" passes the blank and IsNumeric checks and adds Qty_NR greater than "0".
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Qty_Available_NR "
    ''' <summary>
    ''' Example: "12.50" gives CDbl 12.5, which is not zero, so the criterion is added with
    ''' CDec("12.50"), which is 12.50D.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Qty_Available_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Example: "0.5" adds Qty_Available_NR greater than "0.5". A blank or non-numeric entry adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Qty_Available_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Qty_Available_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Available_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Cost_NR "
    ''' <summary>
    ''' IsNumeric, CDbl and CDec read the string with the current culture's number format, so which
    ''' decimal separator is accepted for a cost depends on that culture.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The cost threshold goes in as the original text, not as a parsed number.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Location_ID "
    ''' <summary>
    ''' Same screening as the other numeric IDs: Nothing, blank, non-numeric or zero input leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Any numeric text, including negative numbers and zero, adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Inventory_In_DT "
    ''' <summary>
    ''' IsDate is tested before CDate, so text that cannot be read as a date exits instead of
    ''' throwing. Both read the text with the current culture's date format. No TruncDate flag is
    ''' set here, unlike DateTrunc, so any time of day in the text is kept in the value.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_In_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True, so a plain range
    ''' call always asks for date truncation.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Inventory_In_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' There are four outcomes. A Nothing or blank start adds nothing. A start and end that are
    ''' both dates add one Between criterion. A start that is a date with an end that is Nothing,
    ''' blank or unreadable (IsDate returns False for each) falls back to Equals on the start alone.
    ''' A non-blank start that is not a date matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Fills the fields of the object returned by NewQueryCriteria instead of calling
            ' AddCriteria, because this is the only way here to set Endvalue and TruncDate. The
            ' start and end are not compared, so a start later than the end is passed as given.
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Inventory_In_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Inventory_In_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same test as Equals, except TruncDate is forced to True. It goes through NewQueryCriteria
    ''' because the AddCriteria calls in this class never pass a truncation flag.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Inventory_In_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Takes a DateTime rather than text, so there is nothing to screen, and every call adds a
    ''' criterion, including one built from DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Inventory_In_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Combined with GreaterThan, this gives a bound on both sides without the truncation flag that
    ''' Range sets.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Inventory_In_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Inventory_In_DT_IsNull()
        m_DataQuery.AddCriteria("Inventory_In_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Creat_DT "
    ''' <summary>
    ''' Creat_DT uses the same date pattern: unreadable or blank text adds nothing, and a readable
    ''' date is compared exactly, with no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Example: a valid start with EndValue "" makes IsDate(EndValue) False, so this adds Equals on
    ''' the start date with TruncDate taken from TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Forces truncation regardless of any time of day in the input, which Creat_DT_Equals does not
    ''' do.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Creat_DT accepts an unchecked DateTime here, so validating it is the caller's job.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Creat_BY "
    ''' <summary>
    ''' Only blankness is screened, and the original text is passed without trimming, so " abc " is
    ''' added with its spaces even though the check used the trimmed form.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass a trailing True to AddCriteria, which the plain
    ''' Equals call omits.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Chooses the operator from a code: "C" is Contains, "E" or empty is plain Equals, "SW" is
    ''' StartsWith, "EW" is EndsWith and "ENC" is Equals with the True flag. A blank value falls
    ''' into the empty first branch and adds nothing. A code that matches none of these, such as
    ''' "X", adds nothing and raises no error. A QueryOption of Nothing compares equal to
    ''' String.Empty under Visual Basic string comparison, so it takes the plain Equals branch.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
        ElseIf QueryOption = "C" Then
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
    ''' Adds the null test on Creat_BY with no input check, using the "String" type label instead of
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Mod_DT "
    ''' <summary>
    ''' Mod_DT equality accepts only text that IsDate can read; anything else leaves the query
    ''' untouched.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Example: a start that is a date with an end of Nothing gives IsDate(Nothing) = False, so the
    ''' Between branch is skipped and an Equals on the start is added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Forces truncation regardless of any time of day in the input.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, so it adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Mod_BY "
    ''' <summary>
    ''' The Mod_BY text passes through exactly as given once it is known to be non-blank.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same dispatch as SetWhere_Creat_BY. Example: ("smith", "SW") adds StartsWith with the True
    ''' flag, while ("smith", "sw") matches a code only if string comparison ignores case, which is
    ''' set by the project's Option Compare setting.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
        ElseIf QueryOption = "C" Then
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
    ''' Adds the null test on Mod_BY on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Activ_YN "
    ''' <summary>
    ''' Although the column holds a text flag, nothing restricts the value to particular letters:
    ''' any non-blank text, such as "Y" or "Yes", is added unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("Y", "ENC") adds Equals with the True flag; ("Y", "") and ("Y", Nothing) both take
    ''' the plain Equals branch; ("", "C") adds nothing because the value is blank.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
        ElseIf QueryOption = "C" Then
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
    ''' Adds a criterion for rows whose flag is null.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Transfer_Dtl_ID "
    ''' <summary>
    ''' Transfer detail IDs follow the numeric pattern: "0" or blank input means no filter.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Any numeric text is added unparsed, with only the "Decimal" label giving its type.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Transfer_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Inventory_Count_Dtl_ID "
    ''' <summary>
    ''' Example: "7" passes every check and is added as 7D; "7a" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Inventory_Count_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Inventory_Adjust_Dtl_ID "
    ''' <summary>
    ''' A zero or blank adjustment detail ID adds nothing, so a caller can pass an unset field.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Mfg_Order_Dtl_ID "
    ''' <summary>
    ''' Parsing uses CDbl for the zero test but CDec for the stored value, so the criterion keeps
    ''' decimal precision.
    ''' </summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mfg_Order_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mfg_Order_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Sale_Dtl_ID "
    ''' <summary>
    ''' As with every numeric Equals here, surrounding spaces are tolerated by IsNumeric and CDec,
    ''' and the parsed value is stored.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Lot_Dtl_ID "
    ''' <summary>
    ''' Example: "0.0" is numeric but CDbl gives 0, so it exits without adding a lot detail filter.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Example: "0.0" is numeric, so here it adds Lot_Dtl_ID greater than the text "0.0".
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Lot_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Lot_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Product_Exp_DT "
    ''' <summary>
    ''' Product_Exp_DT equality uses the parsed date with its time part, and no TruncDate flag is
    ''' set.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Example: Range(start, "") with a readable start gives IsDate("") = False, so this adds an
    ''' Equals on the start with TruncDate True when called through the two-argument overload.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Product_Exp_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Product_Exp_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Use this rather than Equals when only the calendar day of the expiry should count, since it
    ''' always sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Product_Exp_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Unchecked DateTime input: every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Discount_DT "
    ''' <summary>
    ''' Discount_DT equality passes the date through CDate only after IsDate accepts it.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Discount_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Discount_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is checked for Nothing before use. EndValue goes straight to IsDate, which
    ''' returns False for Nothing, so no exception comes from a missing end.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Discount_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Discount_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Forces truncation on Discount_DT with the DateTime type named explicitly.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Discount_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Paired with LessThan below, this brackets Discount_DT without going through Range.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Discount_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Discount_DT_IsNull()
        m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Last_Sellable_DT "
    ''' <summary>
    ''' Last_Sellable_DT equality follows the same guard: Nothing, blank or unreadable text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Last_Sellable_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Last_Sellable_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The TruncDateField argument is copied into both the Between and the Equals fallback, so a
    ''' False passed here keeps time-of-day precision on either path.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Last_Sellable_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Last_Sellable_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' The same truncated-equality criterion as the other DateTrunc methods, for Last_Sellable_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Last_Sellable_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    Public Sub SetWhere_Last_Sellable_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds an upper bound on Last_Sellable_DT with no validation of the DateTime passed in.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Last_Sellable_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region

#Region "Serial_TX "
    ''' <summary>
    ''' The serial text is passed untrimmed, so leading or trailing spaces in the caller's value
    ''' become part of the comparison value.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("A1", "C") adds Contains with the True flag; ("A1", "EW") adds EndsWith; ("A1",
    ''' "Z") adds nothing because "Z" is not a known code.
    ''' </summary>
    Public Sub SetWhere_Serial_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
        ElseIf QueryOption = "C" Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Serial_TX on every call, the last of the per-column criteria in this
    ''' class.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region

#End Region

End Class
