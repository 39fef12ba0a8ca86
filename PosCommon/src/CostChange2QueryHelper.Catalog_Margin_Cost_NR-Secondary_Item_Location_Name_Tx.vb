' Builds WHERE filters for a cost-change data query, one column at a time. Each public method
' validates its argument and then records a single criterion on the shared m_DataQuery object.
' Most methods pass four things to AddCriteria: the column name, the converted value, a data-type
' tag ("Decimal", "DateTime" or "String") and a DataqueryOps operator. The range, date-truncating
' and IN-list methods work differently: they take a DataQueryCriteria from NewQueryCriteria and
' set its fields directly. Blank or unparsable input, and zero for numeric equality, makes a
' method return without adding anything.
#If Not Config_Only Then
Option Explicit On
Option Strict On
Imports GalriVik
Partial Public Class CostChange2QueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Numeric equality filter. The text must be non-blank and pass IsNumeric, and it is stored as
    ''' a Decimal. A value that converts to zero is treated as no filter, so this method cannot
    ''' filter for Catalog_Margin_Cost_NR = 0; IsNull and IsNotNull are the only shown ways to test
    ''' for absence.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_Equals(value As String)
        ' Nothing is tested before Trim is called, so Trim never runs on Nothing. Because the
        ' check trims, whitespace-only text such as "   " counts as blank and adds no criterion.
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' CDbl is used only for the zero test. For example, "0", "0.00" and "-0" all give 0 and
        ' exit here, while "0.01" continues to the AddCriteria call.
        If CDbl(value) = 0 Then Exit Sub
        ' CDec throws OverflowException for text that IsNumeric accepts but Decimal cannot hold,
        ' such as "1E30". Nothing is added in that case.
        Me.m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than filter with no zero check, so "0" does add Catalog_Margin_Cost_NR &gt; 0. The
    ''' original string is passed with the Decimal tag rather than a converted number.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN-list filter. values must not be Nothing because Count is read first, and an empty list
    ''' adds nothing. The criterion is obtained through the DataQuery property and configured only
    ''' by setting its fields. No AddCriteria call follows and no data-type tag is assigned.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Catalog_Margin_Cost_NR"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Takes no argument, so every call adds a criterion. The data-type tag still matches the
    ''' column's numeric type.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the same rules as the Catalog_Margin_Cost_NR methods above: blank, non-numeric and
    ''' zero input are ignored, and an out-of-range value overflows at CDec.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Like the other GreaterThan methods, this passes the raw validated string, and zero is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same shape as the other IN-list methods. The list must not be Nothing, an empty list adds
    ''' nothing, and the column name is the only per-column difference.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Inventory_Qty_NR"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact date equality with no truncation. IsDate decides whether the text parses, and CDate
    ''' converts it using the current culture's date rules. The same text can therefore be read
    ''' differently on machines with other regional settings.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Last_Price_Change_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Overload that defaults TruncDateField to True. Callers that need the time of day compared
    ''' must use the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Last_Price_Change_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is checked for blank; EndValue only chooses the branch. If both parse, a
    ''' Between criterion spans start to end. If only the start parses, the method falls back to
    ''' single-date equality; IsDate returns False for Nothing, blank or garbage end text. If the
    ''' start does not parse, nothing is added.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse (String.IsNullOrEmpty(StartValue.Trim)) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            qc.colname = "Last_Price_Change_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            ' TruncDate comes from the caller. On this branch DataType is left unset, whereas the
            ' equality branch below sets it.
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            qc.colname = "Last_Price_Change_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the single-date branch of the Range method, but with truncation forced on
    ''' instead of taken from the caller.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_DateTrunc(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
        qc.colname = "Last_Price_Change_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no blank or parse check and each call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Last_Price_Change_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than. Paired with GreaterThan it gives an open interval, unlike the Between
    ''' criterion built by the Range methods.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Last_Price_Change_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The IsNull and IsNotNull pair for this date column needs no input and always adds its
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Price_Change_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Price_Change_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Price_Change_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' PriceStore follows the numeric pattern. A zero price is never added as an equality filter,
    ''' and any other numeric text becomes a Decimal.
    ''' </summary>
    Public Sub SetWhere_PriceStore_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("PriceStore", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on PriceStore accepts zero and keeps the original text.
    ''' </summary>
    Public Sub SetWhere_PriceStore_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("PriceStore", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_PriceStore_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "PriceStore"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_PriceStore_IsNull()
        Me.m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PriceStore_IsNotNull()
        Me.m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Start_Time_DT compares the full parsed value, with no TruncDate flag on this
    ''' AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Defaults to truncated comparison, matching the other Range overloads.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branching as the Last_Price_Change_DT range: Between when both ends parse, otherwise
    ''' single-date equality when only the start parses, otherwise nothing.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse (String.IsNullOrEmpty(StartValue.Trim)) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            qc.colname = "Start_Time_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            qc.colname = "Start_Time_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Date-part equality on Start_Time_DT, with truncation always on.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
        qc.colname = "Start_Time_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' No validation because the argument is already a Date.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Start_Time_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Start_Time_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Start_Time_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cost_Start_Time_DT repeats the date-column pattern. Plain equality does not truncate, while
    ''' the DateTrunc and Range variants set TruncDate on the criterion they obtain.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Cost_Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Cost_Start_Time_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Cost_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A null or blank start exits, and an unparsable end downgrades the filter to equality on the
    ''' start alone.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse (String.IsNullOrEmpty(StartValue.Trim)) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            qc.colname = "Cost_Start_Time_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            qc.colname = "Cost_Start_Time_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Equality on the date part of Cost_Start_Time_DT, set through criterion fields rather than
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_DateTrunc(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
        qc.colname = "Cost_Start_Time_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Adds its criterion unconditionally; the same holds for LessThan below.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Cost_Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Cost_Start_Time_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Cost_Start_Time_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Cost_Start_Time_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_Start_Time_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric ID equality follows the same rules, so an ID of 0 is ignored rather than matched.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Min_Max_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Min_Max_ID_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Min_Max_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN list for Min_Max_ID. The entries stay strings in StaticInValues; no numeric check is
    ''' applied to them here.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Min_Max_ID"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_Min_Max_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Min_Max_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Warehouse_ID equality: blank, non-numeric or zero input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' An empty list means no warehouse filter, not a filter that matches nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Warehouse_ID"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Order_Min_Qty_NR equality: a minimum of zero cannot be selected this way, because zero exits
    ''' before the criterion is added.
    ''' </summary>
    Public Sub SetWhere_Order_Min_Qty_NR_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Order_Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Order_Min_Qty_NR_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Order_Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Order_Min_Qty_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Order_Min_Qty_NR"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_Order_Min_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Min_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Order_Max_Qty_NR follows the same numeric rules as Order_Min_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Max_Qty_NR_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Order_Max_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Accepts "0", so this can select rows whose maximum is above zero.
    ''' </summary>
    Public Sub SetWhere_Order_Max_Qty_NR_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Order_Max_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Order_Max_Qty_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Order_Max_Qty_NR"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_Order_Max_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Max_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Max_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_Max_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Primary_Item_Location_ID equality with the usual zero and overflow behaviour of the numeric
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_ID_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Primary_Item_Location_ID_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Primary_Item_Location_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Primary_Item_Location_ID"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_Primary_Item_Location_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Primary_Item_Location_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact string match. The blank check trims, but the untrimmed value is what gets stored, so "
    ''' abc" keeps its leading space in the criterion.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass an extra True argument to
    ''' AddCriteria that plain Equals does not.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_Contains(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Primary_Item_Location_Name_Tx_StartsWith(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Primary_Item_Location_Name_Tx_EndsWith(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Equals; only the trailing True argument differs.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_EqualsNoCase(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Picks the operator from a code: "C" is contains, "E" or empty is exact equality, "SW" is
    ''' starts-with, "EW" is ends-with, and "ENC" is equality with the extra True flag. The
    ''' comparisons are exact and case-sensitive, so "c", "sw" or any other code match no branch and
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx(value As String, QueryOption As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        ' A QueryOption of Nothing compares equal to String.Empty under Visual Basic string
        ' comparison. It therefore reaches the exact-equality branch below rather than adding
        ' nothing.
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN list of exact names. The entries are used as given, with no trimming or blank filtering.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Primary_Item_Location_Name_Tx"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Matches rows where the primary location name is absent. This cannot be expressed through the
    ''' Equals methods, because they reject blank input.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_IsNull()
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Primary_Item_Location_Name_Tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Secondary_Item_Location_ID uses the numeric pattern: blank, non-numeric and zero input are
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_ID_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Secondary_Item_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_ID_GreaterThan(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Secondary_Item_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The list must not be Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Secondary_Item_Location_ID"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Secondary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Secondary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The secondary location name filters shown here offer Equals and Contains, with the same
    ''' trim-then-store behaviour as the primary name methods.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_Equals(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains passes the extra True argument to AddCriteria, like the primary name's Contains
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_Contains(value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps.Contains, True)
    End Sub

End Class
#End If
