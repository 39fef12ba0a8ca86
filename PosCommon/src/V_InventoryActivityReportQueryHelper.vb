' Builds the filter criteria for an inventory activity report query. Each public method takes a
' value from the caller, screens it, and adds one criterion for a single column to the inherited
' query object. If the input is blank or fails the check, the method does nothing and raises no
' error. Numeric columns get equality, greater-than, in-list and null setters; the date column
' adds range, truncated-date and bound setters; text columns add contains, starts-with, ends-with,
' a no-case equality and an option-code dispatcher. Nothing is returned or read back, so setters
' can be called in any order, and each call adds another criterion instead of editing an earlier
' one.
Imports GalriVik

''' <summary>
''' Keeps no state of its own. The query being built belongs to BaseQueryHelper and is reached
''' through the m_DataQuery field in most setters and through the DataQuery property in the in-list
''' setters.
''' </summary>
Public Class V_InventoryActivityReportQueryHelper
    Inherits BaseQueryHelper

#Region "V_InventoryActivityReportQueryHelperPartialMethods"

    ''' <summary>
    ''' Equality on a decimal column. The input passes three gates before anything is added: it must
    ''' not be Nothing or whitespace-only, IsNumeric must accept it, and its CDbl value must not be
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        ' Zero is treated as "no filter", not as "match zero". So "0", "0.00" or "-0" adds
        ' nothing, and there is no way through this setter to find rows whose quantity is exactly
        ' zero.
        If CDbl(value) = 0 Then Exit Sub
        ' The value is stored as CDec, so "12.5" becomes 12.5 typed "Decimal". A string such as
        ' "1E30" passes IsNumeric and CDbl but is beyond Decimal's range, so CDec throws
        ' OverflowException here.
        Me.m_DataQuery.AddCriteria("Qty_IN_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Same blank and IsNumeric screening as the equality setter, but with no zero check. "0" is
    ''' accepted and asks for Qty_IN_NR above zero.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        ' The value is handed over as the original string, not converted with CDec. The "Decimal"
        ' type argument is the only hint the query object gets about how to treat it.
        Me.m_DataQuery.AddCriteria("Qty_IN_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IN criterion from a list of strings. The list must not be Nothing, because Count is
    ''' read without a check. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            ' The criterion is obtained from NewQueryCriteria and then configured field by field.
            ' No DataType is assigned, and the strings in the list are not checked for being
            ' numeric, unlike the single-value setters.
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Qty_IN_NR"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input. String.Empty fills the value slot of AddCriteria, so this call differs from
    ''' IsNotNull below only in the operator.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_IN_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_IN_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_IN_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same three gates as the Qty_IN_NR equality setter: blank, non-numeric or zero input adds
    ''' nothing, and any other input is stored as CDec.
    ''' </summary>
    Public Sub SetWhere_Qty_Out_Nr_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Qty_Out_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Accepts zero and passes the raw string with type "Decimal", the same as the other
    ''' GreaterThan setters.
    ''' </summary>
    Public Sub SetWhere_Qty_Out_Nr_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("Qty_Out_Nr", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The list must not be Nothing. An empty list adds nothing, and no data type or numeric check
    ''' is applied to its entries.
    ''' </summary>
    Public Sub SetWhere_Qty_Out_Nr_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Qty_Out_Nr"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null check for the outgoing quantity. String.Empty is only a placeholder value.
    ''' </summary>
    Public Sub SetWhere_Qty_Out_Nr_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_Out_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Out_Nr_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_Out_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cost equality follows the same rules: a cost of "0" is ignored, and "3.75" is added as
    ''' Decimal 3.75.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' A greater-than filter on cost. Zero passes, so "0" filters for costs above zero. The value
    ''' is kept as the caller's string.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The caller's list goes straight into StaticInValues once it has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Cost_NR"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null checks on cost need no input and always add a criterion when called.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date equality. Any text that IsDate accepts is converted with CDate, so parsing follows the
    ''' current culture's date formats. TruncDate is left unset here, whereas SetWhere_dt_DateTrunc
    ''' sets it to True.
    ''' </summary>
    Public Sub SetWhere_dt_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsDate(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("dt", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Convenience overload. It forwards to the three-argument version with TruncDateField set to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_dt_Range(StartValue As String, EndValue As String)
        SetWhere_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is checked for blank; EndValue may be Nothing or empty. The branch is chosen
    ''' by which values parse as dates. If both parse, a Between criterion is added. If only the
    ''' start parses, an equality on the start is added. If the start does not parse, nothing is
    ''' added, even when the end would parse.
    ''' </summary>
    Public Sub SetWhere_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

        ' IsDate returns False for Nothing or an empty string. A missing end therefore drops
        ' through to the equality branch instead of raising an error.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The With block sets up the criterion returned by NewQueryCriteria. This branch
            ' assigns no DataType, while the equality branch below sets "DateTime".
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "dt"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "dt"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Like SetWhere_dt_Equals, but it always sets TruncDate to True and builds the criterion
    ''' through NewQueryCriteria instead of AddCriteria. Text that IsDate rejects is ignored
    ''' silently.
    ''' </summary>
    Public Sub SetWhere_dt_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "dt"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so there is no parsing or blank check. Passing Nothing from VB gives
    ''' DateTime.MinValue, which is then added as the bound.
    ''' </summary>
    Public Sub SetWhere_dt_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Calling both GreaterThan and LessThan adds two separate criteria. SetWhere_dt_Range instead
    ''' builds a single Between criterion.
    ''' </summary>
    Public Sub SetWhere_dt_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("dt", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null checks on the date column pass String.Empty as the value with type "DateTime".
    ''' </summary>
    Public Sub SetWhere_dt_IsNull()
        Me.m_DataQuery.AddCriteria("dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_dt_IsNotNull()
        Me.m_DataQuery.AddCriteria("dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text setters reject only Nothing and whitespace-only input. The value is passed untrimmed,
    ''' so " abc " is matched with its spaces. Plain Equals is the only text operator called without
    ''' the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_descrip_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument. The value
    ''' itself is unchanged, with no wildcard characters added here.
    ''' </summary>
    Public Sub SetWhere_descrip_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_descrip_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_descrip_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_descrip_Equals only by the trailing True, which is the whole
    ''' difference between the two equality setters.
    ''' </summary>
    Public Sub SetWhere_descrip_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps an option code to one operator: "C" contains, "E" or empty equals, "SW" starts-with,
    ''' "EW" ends-with, "ENC" equality with the trailing flag. The codes are matched exactly with =,
    ''' so an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_descrip(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("descrip", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The list must be non-Nothing. An empty list adds nothing, and entries are not trimmed or
    ''' checked for blanks.
    ''' </summary>
    Public Sub SetWhere_descrip_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "descrip"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null checks on the description need no input.
    ''' </summary>
    Public Sub SetWhere_descrip_IsNull()
        Me.m_DataQuery.AddCriteria("descrip", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_descrip_IsNotNull()
        Me.m_DataQuery.AddCriteria("descrip", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same text rules as descrip: blank input is skipped, and the value is passed as given.
    ''' </summary>
    Public Sub SetWhere_action_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on the action column, with the trailing True used by every non-plain text operator.
    ''' </summary>
    Public Sub SetWhere_action_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_action_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_action_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' The no-case variant of action equality, which differs from the plain setter only by the
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_action_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_descrip: "C", "E" or empty, "SW", "EW", "ENC". Any other code
    ''' adds nothing, and a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_action(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("action", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The in-list filter on action, used only when the list has entries.
    ''' </summary>
    Public Sub SetWhere_action_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "action"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null checks on action always add a criterion when called.
    ''' </summary>
    Public Sub SetWhere_action_IsNull()
        Me.m_DataQuery.AddCriteria("action", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_action_IsNotNull()
        Me.m_DataQuery.AddCriteria("action", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text equality on the warehouse name. Compare SetWhere_Warehouse_ID_Equals for filtering the
    ''' same warehouse by its numeric column.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Warehouse-name dispatcher with the same code table as the other text columns. An empty code
    ''' gives case-sensitive-style plain equality, not the flagged variant.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Takes warehouse names as a list of strings, which are assigned without validation once the
    ''' list is non-empty.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Warehouse_Name_TX"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Location name equality, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Location_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Location_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Location-name dispatcher. "SW" with "A" adds a starts-with criterion on "A", and "X" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The in-list filter on location names. The list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Location_Name_TX"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric ID equality. An ID of "0" adds nothing, so rows with ID zero cannot be selected this
    ''' way; the IsNull setter is the route for rows with no ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Item ID greater-than. It accepts "0" and passes the string unchanged with type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' An in-list filter on item IDs. The entries stay strings, and non-numeric text is not
    ''' filtered out here.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Item_ID"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Warehouse ID equality, with the same zero-skip and CDec conversion as the other numeric
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Warehouse ID greater-than, without zero rejection.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Warehouse ID in-list filter. It needs a non-Nothing list with at least one entry.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Warehouse_ID"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null checks on the warehouse ID pass String.Empty with type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Name equality, skipped when the input is Nothing or only whitespace.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Name dispatcher, using the same option codes and fallthrough rules as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Name in-list filter, applied only when the list is non-empty.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Name_TX"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Size is filtered as text, so a size such as "10" is compared as a string, not as a number.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Size_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Size_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Size_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Size dispatcher. A blank value exits before the code is looked at.
    ''' </summary>
    Public Sub SetWhere_Size_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Size in-list filter. The list is assigned as passed.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Size_TX"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Size_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Vendor name equality, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Vendor name dispatcher with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Vendor name in-list filter. It needs a non-Nothing list.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Vendor_Name_TX"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Style equality, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Style_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Style dispatcher. "EW" adds an ends-with criterion with the flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Style in-list filter, applied only when entries exist.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "Style_TX"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC is handled as text. The input is passed as the string given, with no numeric conversion,
    ''' so leading zeros are not stripped here.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on UPC lets a partial code find matches, with the same trailing flag as the other
    ''' text operators.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_UPC_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' UPC dispatcher. The same codes apply, and a blank UPC adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' UPC in-list filter. The codes stay strings, so leading zeros in the list entries are kept.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim col As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            col.colname = "UPC_TX"
            col.op = DataqueryOps.InQuery
            col.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null checks on UPC need no input and complete the per-column set of setters.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
