' Adds filter criteria to a query object, one column and one comparison per call, either through
' m_DataQuery.AddCriteria or by filling in the criterion returned by NewQueryCriteria. Each column
' gets a family of SetWhere_ methods shaped by its kind: numeric columns are tagged "Decimal",
' date columns "DateTime" and text columns "String". Methods taking a string value first drop
' Nothing, empty and whitespace-only input, and for numbers and dates also input that IsNumeric or
' IsDate rejects, so raw entry text can be passed and an unused filter adds nothing. No method
' returns anything or reads criteria back, and the IN_List methods alone reach the query through
' Me.DataQuery instead of m_DataQuery.
Imports GalriVik

''' <summary>
''' Holds no fields of its own; every method hands one criterion to the query object, so what a
''' caller builds is the sequence of SetWhere_ calls made on one instance.
''' </summary>
Public Class InventoryAdjustDtlQueryHelper
    Inherits BaseQueryHelper

#Region "Constructors"

    ''' <summary>
    ''' Empty constructor that sets nothing here, so the query object used by every method must be
    ''' ready through whatever sets m_DataQuery and DataQuery.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region


#Region "Where Clauses"

#Region "Where Clauses for Long (Decimal) fields"

    ''' <summary>
    ''' Adds an exact match on Inventory_Adjust_Dtl_ID, but only for input that is non-blank,
    ''' numeric and nonzero; anything else returns silently, so the caller gets no error and no
    ''' criterion. For example "42" becomes 42D, while "0" or "abc" add nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_Equals(ByVal value As String)
        ' Nothing is tested before Trim so that Trim is never called on a null reference; a
        ' whitespace-only string such as "   " is treated the same as empty.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        ' Zero is taken to mean no filter: "0", "0.00" and "-0" all give CDbl of 0 and return, so
        ' an exact match on zero cannot be asked for through this method.
        If CDbl(value) = 0 Then Return
        ' The value is converted with CDec before it is handed over, unlike the GreaterThan
        ' variant; a numeric string beyond the Decimal range passes the checks above but makes
        ' CDec throw.
        m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Adds a greater-than test on Inventory_Adjust_Dtl_ID. Unlike Equals, zero is accepted, so "0"
    ''' adds a test for values above zero, and the original string, not a converted number, is what
    ''' gets passed along with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IN test on Inventory_Adjust_Dtl_ID using the given strings as they are; only
    ''' colname, op and StaticInValues are set on the new criterion, with no DataType and no numeric
    ''' check of the entries.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; the list is read through Count, so it has to be a real list
        ' object, not Nothing.
        If values.Count > 0 Then
            ' Goes through Me.DataQuery rather than the m_DataQuery used by the rest of the
            ' Decimal methods; a change to how either member is set affects these two groups
            ' separately.
            With Me.DataQuery.NewQueryCriteria
                .colname = "Inventory_Adjust_Dtl_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds an IS NULL test with no input to check, so every call adds a criterion; String.Empty
    ''' fills the value slot of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of IsNull above, adding IS NOT NULL on every call.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guards as the other Decimal Equals methods: blank, non-numeric or zero input returns
    ''' without adding anything, and " 7 " is accepted and converted to 7D.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Inventory_Adjust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Inventory_Adjust_ID; the input must only be non-blank and numeric, so
    ''' negative values and zero are both allowed and forwarded as the original string.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Inventory_Adjust_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Inventory_Adjust_ID built from the caller's strings through Me.DataQuery; nothing
    ''' is added for an empty list.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Inventory_Adjust_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds IS NULL on Inventory_Adjust_ID unconditionally.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_Adjust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Item_ID with the same early returns: "15" adds 15D, while "", "x1" and "0"
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Item_ID, forwarding the string unchanged once IsNumeric accepts it.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Item_ID; entries are not trimmed or checked, so whatever strings the list holds
    ''' are what the criterion carries.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Item_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Qty_NR. Because zero returns early, Qty_NR equal to zero cannot be selected
    ''' here, while a nonzero negative such as "-3" passes both checks and becomes -3D.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Qty_NR; "-1" and "0" are both accepted, giving tests for values above minus
    ''' one and above zero respectively.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Qty_NR; only Count is checked, so an empty list is the one case that adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Qty_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Cost_NR: "12.50" is converted to 12.5D, while "0.00" gives CDbl of 0 and
    ''' returns, so a zero Cost_NR cannot be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Cost_NR; the string such as "12.50" is forwarded as typed, not as a Decimal,
    ''' even though the criterion is tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Cost_NR carrying the caller's strings without conversion.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Cost_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Location_ID, skipped for blank, non-numeric or zero input.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Location_ID, with zero allowed and the input forwarded as a string.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Location_ID through Me.DataQuery; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Location_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Location_ID.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Where Clauses for Date fields"

    ''' <summary>
    ''' Exact match on Creat_DT after IsDate accepts the text; CDate parses it with the current
    ''' culture, and since no truncation is asked for here the full value, time part included, is
    ''' what gets compared.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Two-argument form that always asks for truncation by passing True to the three-argument
    ''' overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds a Creat_DT filter from a start and an optional end. A blank or Nothing start adds
    ''' nothing; a valid start with a valid end adds one Between criterion; a valid start with a
    ''' missing or unparsable end falls back to an equality test on the start alone.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing here; EndValue may be Nothing because IsDate
        ' returns False for it, which routes the call to the equality branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' Both bounds must parse for the Between branch; a start that IsDate rejects fails both
        ' this test and the one below, so nothing is added.
        If IsDate(StartValue) AndAlso IsDate(EndValue) = True Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                ' TruncDateField is passed through to the criterion; the Between branch sets no
                ' DataType, unlike the equality branch below.
                .TruncDate = TruncDateField

            End With
        ElseIf IsDate(StartValue) = True Then
            ' Reached when the start parses but the end is blank or unparsable, for example a
            ' valid start with an end of "", giving an equality test on the start value only.
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' DataType is set explicitly on this branch, since NewQueryCriteria is filled
                ' member by member rather than through AddCriteria.
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate always True, so the comparison is asked for on the
    ''' truncated value rather than the full timestamp taken by SetWhere_Creat_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return
        With m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing or blank check and every call adds a
    ''' strict greater-than criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than counterpart, also added on every call; pairing it with GreaterThan gives an
    ''' open range, unlike the Between built by the Range method.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Creat_DT, tagged "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Creat_BY using the four-argument AddCriteria; EqualsNoCase differs only by
    ''' the trailing True. The blank check uses a trimmed copy, but the value is forwarded
    ''' untrimmed, so "  abc " keeps its spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Creat_BY, passing True as the fifth argument like the StartsWith, EndsWith
    ''' and EqualsNoCase variants.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith test on Creat_BY with the same blank guard and the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith test on Creat_BY with the same blank guard and the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same column and operator as SetWhere_Creat_BY_Equals; the only difference in the call is the
    ''' fifth argument True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Chooses the operator for Creat_BY from a short code: "C" for Contains, "E" or empty for
    ''' Equals, "SW" for StartsWith, "EW" for EndsWith and "ENC" for Equals with the trailing True.
    ''' Any other code, such as "e" or "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' VB string equality treats Nothing as equal to an empty string, so a QueryOption of
            ' Nothing also lands here. Because empty is caught by this branch first, the empty
            ' test on the "ENC" branch is never reached and only "ENC" itself selects it.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Same call as SetWhere_Creat_BY_EqualsNoCase; order matters, since moving this branch
            ' above the "E" branch would change what an empty QueryOption does.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Creat_BY with the caller's strings; only colname, op and StaticInValues are set,
    ''' and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Creat_BY, tagged "String".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for Date fields"

    ''' <summary>
    ''' Exact match on Mod_DT after IsDate accepts the text, compared without truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Two-argument form that always passes True for truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mod_DT counterpart of the Creat_DT range builder: blank start adds nothing, two valid bounds
    ''' add Between, and a valid start with a blank or unparsable end adds equality on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' EndValue of Nothing fails IsDate, so it sends the call to the equality branch rather
        ' than throwing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) = True Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField

            End With
        ElseIf IsDate(StartValue) = True Then
            ' Equality fallback on the start value, with DataType set here but not on the Between
            ' branch above.
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return
        With m_DataQuery.NewQueryCriteria
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' Strict greater-than on a DateTime passed in directly, added on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than on a DateTime passed in directly, added on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Mod_BY; blank input returns and the value is forwarded untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Mod_BY_Equals except for the fifth argument True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Operator chosen by code for Mod_BY, in the same order as the Creat_BY dispatcher: Nothing or
    ''' empty gives Equals through the "E" branch, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches this branch, because an empty QueryOption has already matched the
            ' "E" branch.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Mod_BY through Me.DataQuery; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Activ_YN, forwarded as typed, so "y" and "Y" reach the query as different
    ''' values; EqualsNoCase adds the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Activ_YN: "C", "E" or empty, "SW", "EW", then "ENC"; an
    ''' unrecognized code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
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
    ''' IN test on Activ_YN, the form to use for several accepted values at once, such as a list
    ''' holding "Y" and "N".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Style_TX; whitespace-only input is rejected, other input is forwarded
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Style_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Style_TX, with Nothing or empty treated as "E" and unknown
    ''' codes adding nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Style_TX built from the caller's strings as given.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Style_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Size_TX; note that a numeric-looking size such as "10" is still handled as a
    ''' "String" value here.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Size_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Size_TX; "ENC" is the only code that reaches the last
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Size_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Size_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for Long (Decimal) fields"

    ''' <summary>
    ''' Exact match on Mfg_ID, returning early for blank, non-numeric or zero input, so "0" cannot
    ''' be matched here.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Mfg_ID, forwarding the validated string unchanged.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Mfg_ID with unconverted string entries.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Mfg_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Color_ID with the same early returns; "8" becomes 8D.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Color_ID with zero allowed.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Color_ID through Me.DataQuery.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Color_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Vendor_Name_TX using the four-argument call; spaces inside or around the
    ''' value are kept.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Vendor_Name_TX with the trailing True, the usual choice when only part of a
    ''' value is known.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Vendor_Name_TX, in the fixed branch order shared by every
    ''' string dispatcher here.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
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
    ''' IN test on Vendor_Name_TX; entries are not trimmed, so "Acme " and "Acme" are different
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Vendor_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Color_Name_TX, forwarded untrimmed once the trimmed copy is non-empty.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Color_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Color_Name_TX; an unrecognized code such as "CONTAINS" adds
    ''' nothing rather than raising an error.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Color_Name_TX from the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Color_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on ItemNum; it is tagged "String", so leading zeros in a value such as "007" are
    ''' passed along as typed.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on ItemNum with the trailing True.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith test on ItemNum, for matching by a leading fragment of the value.
    ''' </summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for ItemNum; Nothing or empty QueryOption gives the
    ''' four-argument Equals.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN test on ItemNum, keeping each entry exactly as supplied.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "ItemNum"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for Long (Decimal) fields"

    ''' <summary>
    ''' Exact match on Ref_Unit_CD, which is treated as "Decimal" here, so it must be numeric and
    ''' nonzero; "A1" or "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Ref_Unit_CD, forwarding the numeric string unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Ref_Unit_CD; the entries are not checked with IsNumeric, unlike the single-value
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Ref_Unit_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Name_TX; blank input returns and the untrimmed value is forwarded.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Name_TX in the shared branch order; only "ENC" reaches the
    ''' final branch.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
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
    ''' IN test on Name_TX from the caller's strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Ref_Adjust_CD, which is handled as "String" here, unlike Ref_Unit_CD, so no
    ''' numeric check or zero skip applies.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Ref_Adjust_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ref_Adjust_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Adjust_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Adjust_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Ref_Adjust_CD; Nothing or empty QueryOption gives Equals,
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Ref_Adjust_CD with entries passed as given.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Ref_Adjust_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Ref_Adjust_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Adjust_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Adjust_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Adjust_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for Long (Decimal) fields"

    ''' <summary>
    ''' Exact match on Inventory_In_ID, skipped for blank, non-numeric or zero input; "3" becomes
    ''' 3D.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Inventory_In_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Inventory_In_ID with zero allowed and the string forwarded unchanged.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Inventory_In_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN test on Inventory_In_ID through Me.DataQuery; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Inventory_In_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Inventory_In_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_In_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_In_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_In_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clauses for String fields"

    ''' <summary>
    ''' Exact match on Serial_TX; the value is forwarded untrimmed, so trailing spaces from a
    ''' scanned or typed entry stay part of the match.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on Serial_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith test on Serial_TX, matching on a leading fragment of the value.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith test on Serial_TX, matching on a trailing fragment of the value.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Serial_TX: "C", "E" or empty, "SW", "EW", "ENC", checked in
    ''' that order, with any other code adding nothing.
    ''' </summary>
    Public Sub SetWhere_Serial_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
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
    ''' IN test on Serial_TX; only colname, op and StaticInValues are set on the new criterion.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Serial_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Serial_TX.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL on Serial_TX, added on every call like the other IsNotNull
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region


End Class
