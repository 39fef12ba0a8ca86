' Builds the filter for an inventory-receive detail query. Each public method turns one
' caller-supplied value into a criterion on a single column and places it on the query object
' inherited from BaseQueryHelper. Numeric columns get equality, greater-than, in-list and null
' tests. Date columns add ranges, day-truncated matches and open bounds. Text columns add
' contains, starts-with, ends-with, a flagged equality and an option-code dispatcher; setters that
' take one string guard it and add nothing when it is Nothing, blank or fails to parse. Nothing
' here checks for a criterion already set on the same column, so repeated calls each leave their
' own criterion.
Imports GalriVik
''' <summary>
''' Every member is a Sub with no return value, so the only effect of a call is what it adds to the
''' query reached through m_DataQuery or MyBase.DataQuery.
''' </summary>
Public Class Tbl_InventoryReceiveDtlQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an equality test on Inventory_Receive_Dtl_ID only for non-blank numeric text whose
    ''' value is not zero. For example, "0" or "0.00" adds nothing, while "25" adds the criterion
    ''' with the Decimal 25.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits left to right, so Trim never runs on Nothing and CDbl runs only
        ' after IsNumeric accepts the text. Numeric text beyond the Decimal range, such as "1E30",
        ' passes this line, and the CDec below then throws an OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The untrimmed text is converted, not the trimmed copy used for the blank test, and
            ' the "Decimal" argument tags the comparison type.
            m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the equality setter, this one allows zero and negatives, so "0" adds a bound of zero;
    ''' only Nothing, blank or non-numeric text is dropped.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' No conversion happens on this line: the text goes over exactly as typed, with the
            ' Decimal tag alongside it.
            m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds one IN criterion from a list of raw strings. An empty list adds nothing, but Count is
    ''' read with no null check, so a Nothing list raises a NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' This method reaches the query through MyBase.DataQuery, while the scalar setters use
            ' m_DataQuery. The object NewQueryCriteria returns is filled in place and is not
            ' passed to any further add call.
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Inventory_Receive_Dtl_ID"
            q.op = DataqueryOps.InQuery
            ' The entries are not trimmed, tested with IsNumeric or de-duplicated before this
            ' assignment, so their format is the caller's concern.
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and adds the null test on every call; the IsNotNull setter below is its
    ''' counterpart with the opposite operator.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Uses the same guards as the other ID equality setters. Nothing, whitespace, non-numeric text
    ''' and any value equal to zero each leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("PO_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on PO_Dtl_ID. The bound is the caller's text as given, so " 7" keeps its
    ''' leading space when forwarded.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("PO_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list becomes one IN criterion on PO_Dtl_ID. The list is assigned without
    ''' inspecting its items.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "PO_Dtl_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on PO_Dtl_ID on every call, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("PO_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_PO_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("PO_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Because of the zero guard, a search for Qty_NR equal to zero adds no criterion through this
    ''' setter. Any other numeric value, including negatives such as "-3", is converted with CDec
    ''' and added.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Fractional text such as "2.5" passes IsNumeric and is forwarded unchanged as the lower bound
    ''' on Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list of Qty_NR values adds nothing. A non-empty one is assigned to StaticInValues
    ''' as the caller built it.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Qty_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Qty_NR unconditionally.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Cost_NR equality converts through CDec, so "4.10" becomes the Decimal 4.10. The earlier CDbl
    ''' call serves only to reject zero.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The Cost_NR lower bound accepts any numeric text, including "0", and passes it on
    ''' unconverted.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Cost_NR from the caller's strings; Count must be readable, so the
    ''' list must exist.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Cost_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Cost_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Location_ID equality follows the ID rule: a non-zero numeric value is added as a Decimal,
    ''' and anything else is ignored.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text as a lower bound on Location_ID without converting it.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds one IN criterion on Location_ID when the list has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Location_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Location_ID, added every time the method is called.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Adds an exact equality on Creat_DT for text that IsDate accepts. No truncation flag is set,
    ''' so the parsed value keeps any time part; DateTrunc is the setter that marks the criterion
    ''' for day truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' This overload always requests truncation by passing True as TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Chooses among three outcomes. A Nothing or blank start adds nothing. A start and end that
    ''' both parse give a BETWEEN criterion. A parsable start with a missing or unparsable end falls
    ''' back to equality on the start alone. A start that does not parse adds nothing even when the
    ''' end parses.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so a Nothing EndValue leads to the ElseIf branch
            ' rather than an exception.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The start goes into value and the end into Endvalue. Their order is not compared
                ' here, so a start later than the end is passed as given.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    ' TruncDateField is forwarded unchanged; the two-argument overload sets it to
                    ' True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Single-date fallback: equality on the start, carrying the same truncation flag
                ' and an explicit DateTime type.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches Creat_DT against one parsed date with TruncDate forced on. This is the same
    ''' criterion the Range method builds when only its start parses and truncation is requested.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parse step or guard and every call adds the
    ''' bound. Pair it with LessThan to get a lower and an upper bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on Creat_DT with no truncation flag, so the time part of value takes part in the
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds the null test on Creat_DT unconditionally.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Trim is used only for the blank test, so the value is forwarded with any leading or trailing
    ''' spaces it had.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Apart from the operator, the trailing True is the only change from the plain equality call.
    ''' StartsWith, EndsWith and EqualsNoCase pass the same flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same column, operator and value as SetWhere_Creat_BY_Equals; only the trailing True
    ''' argument differs.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" gives contains, "E" gives equality, "SW" starts-with,
    ''' "EW" ends-with, and "ENC" equality with the trailing True. Any other code adds nothing, even
    ''' for a non-blank value.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' In VB string comparison, Nothing equals String.Empty, so a Nothing or empty
                ' QueryOption both land here and produce plain equality.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because an empty option has already matched the earlier
                ' "E" branch.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds one IN criterion on Creat_BY when the list is non-empty; the strings are not trimmed or
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Creat_BY"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Creat_BY, added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Mod_DT for text that IsDate accepts; no truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same three-way choice as the Creat_DT range. Both dates parsing gives BETWEEN,
    ''' only the start parsing gives equality on it, and a blank or unparsable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must parse; a blank EndValue fails IsDate and sends control to the
            ' single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Fallback equality on the start date, keeping the caller's truncation choice and
                ' setting the DateTime type explicitly.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Day-truncated equality on Mod_DT. The caller cannot turn truncation off here, unlike in the
    ''' Range overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Lower bound on Mod_DT from a typed Date; there is no guard, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on Mod_DT, also unguarded; combined with GreaterThan it brackets a period.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds the null test on Mod_DT unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on Mod_BY, without the trailing flag the other text operators pass.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Mod_BY with the trailing True; a blank or Nothing value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the Creat_BY dispatcher: empty or Nothing means "E", and
    ''' unrecognised codes are ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" arrives here, since an empty option has matched the "E" test first.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds one IN criterion on Mod_BY from a non-empty list.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Mod_BY"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mod_BY, added on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is handled as free text like the other String columns, so nothing here limits the
    ''' value to particular codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Activ_YN; as in every text setter, the trimmed copy is used only to detect
    ''' blanks.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same dispatcher shape for Activ_YN. For example, ("Y", "SW") adds a starts-with test,
    ''' and ("Y", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub
    ''' <summary>
    ''' Adds one IN criterion on Activ_YN when the list holds at least one entry.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Activ_YN"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Equality on Inventory_Receive_ID: non-zero numeric text only, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Lower bound on Inventory_Receive_ID; zero is allowed and the text is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Inventory_Receive_ID. The list must not be Nothing, and an empty
    ''' one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Inventory_Receive_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Inventory_Receive_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Item_ID equality skips zero, so "0" and whitespace both leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards numeric text as the Item_ID lower bound with no conversion on this side.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list gives one IN criterion on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Item_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Case_Qty_NR equality shares the zero guard, so an exact match on a zero case quantity adds
    ''' nothing here.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Lower bound on Case_Qty_NR; "0" is accepted and passed as text.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN criterion on Case_Qty_NR from the caller's strings, added only when Count is above zero.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Case_Qty_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Product_Exp_DT, keeping the time part of the parsed value.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form; always passes True for truncation.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branch logic as the other date ranges: BETWEEN when both ends parse, equality on the
    ''' start when only it parses, and nothing when the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The start is parsed twice, once per condition, so an unparsable start fails both
            ' tests and the method adds nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Day-truncated equality on Product_Exp_DT with the DateTime type set explicitly.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Product_Exp_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unguarded lower bound on Product_Exp_DT from a typed Date.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Unguarded upper bound on Product_Exp_DT; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Discount_DT for any text that IsDate accepts.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Discount_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Delegates with truncation on, the default for every two-argument range overload in this
    ''' class.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Discount_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A valid start with a blank end produces a single-date equality rather than an open-ended
    ''' range.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Discount_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Discount_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate on for Discount_DT equality, whatever time part the parsed text carries.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Discount_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Lower bound on Discount_DT, taken as a Date, so no parse or blank check is needed.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on Discount_DT, added on every call.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Discount_DT_IsNull()
        m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Discount_DT_IsNotNull()
        m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Last_Sellable_DT; text IsDate rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Last_Sellable_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the truncation flag to the full overload.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Sellable_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Three outcomes, as for the other date columns: BETWEEN, single-date equality, or no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Last_Sellable_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Last_Sellable_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated single-day match on Last_Sellable_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Last_Sellable_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Typed lower bound on Last_Sellable_DT, with no guard.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Typed upper bound on Last_Sellable_DT, with no guard.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Last_Sellable_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.isNull)
    End Sub
    Public Sub SetWhere_Last_Sellable_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.isnotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on Serial_TX; the value is forwarded untrimmed.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains test on Serial_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as the other text dispatchers. For example, ("A1", "EW") adds an ends-with
    ''' test, and ("A1", "") adds plain equality.
    ''' </summary>
    Public Sub SetWhere_Serial_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" selects this branch; the empty-option test here never wins because
                ' the earlier one matches first.
                m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds one IN criterion on Serial_TX from a non-empty list, with entries used as given.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q = MyBase.DataQuery.NewQueryCriteria
            q.colname = "Serial_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Serial_TX, added on every call.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.isNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Serial_TX, the counterpart of IsNull, also unconditional.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.isnotNull)
    End Sub
End Class
