' Builds filter conditions for a data query over ten decimal columns, from Item_ID through
' Cost_NR. Each column gets the same five setters: equality, greater-than, an IN list, is-null and
' is-not-null. The single-value setters take string input and skip values that are Nothing, blank
' or not numeric instead of raising. Equals, GreaterThan, IsNull and IsNotNull call AddCriteria on
' m_DataQuery. The IN-list setters instead get a criteria object from the base DataQuery and fill
' in its column, operator and values.
Imports GalriVik

''' <summary>
''' Declares no fields of its own, so every setter works on query members it inherits from
''' BaseQueryHelper.
''' </summary>
Public Class V_PickListGetItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The AndAlso chain matters. Trim runs only on a non-Nothing value, and CDbl runs only after
    ''' IsNumeric passes. So " 42 " adds Item_ID equal to the Decimal 42, while "", "   ", "abc" and
    ''' "0" add nothing. This setter cannot filter for an Item_ID of zero.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike Equals, zero and negative numbers pass, so "0" adds Item_ID greater than 0. The
    ''' string is handed to AddCriteria as given, with the "Decimal" type name, rather than being
    ''' converted with CDec first.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' A Nothing list throws on values.Count, and an empty list leaves the query untouched. The
    ''' criteria comes from NewQueryCriteria on the base DataQuery, and no AddCriteria call is made
    ''' here. Entries are not checked for being numeric, unlike the single-value setters.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "Item_ID"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds its condition on every call; String.Empty fills the value slot
    ''' because an is-null test compares against nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Counterpart of the Item_ID IsNull setter, with the same empty value and "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Same guard as the Item_ID version: "5" adds category_id equal to 5, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_category_id_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("category_id", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_category_id_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("category_id", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' As with Item_ID, only a non-empty list produces an InQuery criteria, and a Nothing list
    ''' throws.
    ''' </summary>
    Public Sub SetWhere_category_id_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "category_id"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_category_id_IsNull()
        m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_category_id_IsNotNull()
        m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Negative input is accepted because only zero is excluded, so "-3" passes CDbl(value)
    ''' &lt;&gt; 0 and adds dept_id equal to -3.
    ''' </summary>
    Public Sub SetWhere_dept_id_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("dept_id", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Leading or trailing spaces pass the Trim check but stay in the string that reaches
    ''' AddCriteria, since the trimmed copy is used only for the emptiness test.
    ''' </summary>
    Public Sub SetWhere_dept_id_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("dept_id", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_dept_id_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "dept_id"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_dept_id_IsNull()
        m_DataQuery.AddCriteria("dept_id", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_dept_id_IsNotNull()
        m_DataQuery.AddCriteria("dept_id", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' CDbl serves only the zero test, and the stored value comes from CDec, so "7.50" adds
    ''' Location_ID equal to the Decimal 7.50.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Location_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strings go to StaticInValues exactly as supplied, so blank or non-numeric entries are not
    ''' filtered out as they would be by the Equals setter.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "Location_ID"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Same validation and zero rule as the other Equals setters, applied to Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sets colname, op and StaticInValues on the new criteria in that order; Warehouse_ID is the
    ''' column name written into it.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "Warehouse_ID"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' A whitespace-only string fails the Trim check before IsNumeric runs, so "  " adds no
    ''' store_id condition.
    ''' </summary>
    Public Sub SetWhere_store_id_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("store_id", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_store_id_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("store_id", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_store_id_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "store_id"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Nothing here stops a caller from adding both IsNull and IsNotNull for store_id; each setter
    ''' adds its own criterion independently.
    ''' </summary>
    Public Sub SetWhere_store_id_IsNull()
        m_DataQuery.AddCriteria("store_id", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_store_id_IsNotNull()
        m_DataQuery.AddCriteria("store_id", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' For order_nr, "12" adds equality with 12, while "0" and non-numeric text such as "12a" leave
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_order_nr_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("order_nr", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' For example, "100" adds order_nr greater than the text "100" tagged "Decimal"; any
    ''' conversion of that text happens inside AddCriteria.
    ''' </summary>
    Public Sub SetWhere_order_nr_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("order_nr", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_order_nr_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "order_nr"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_order_nr_IsNull()
        m_DataQuery.AddCriteria("order_nr", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_order_nr_IsNotNull()
        m_DataQuery.AddCriteria("order_nr", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Source_Location_ID follows the shared rule: a numeric, non-zero string becomes a Decimal
    ''' equality condition.
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Source_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Source_Location_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Source_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same list handling as the other columns: no criteria for an empty list, and values are not
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "Source_Location_ID"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Source_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Source_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' The zero check uses Double while the criterion uses Decimal, so a numeric string is
    ''' converted twice; "3" ends up as the Decimal 3 for Source_Location_Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Source_Location_Warehouse_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Source_Location_Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Source_Location_Warehouse_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Source_Location_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Source_Location_Warehouse_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "Source_Location_Warehouse_ID"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds its is-null condition unconditionally, so a caller decides when it applies by whether
    ''' it calls this method at all.
    ''' </summary>
    Public Sub SetWhere_Source_Location_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Location_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Source_Location_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Location_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Cost_NR uses the same Equals guard, so a zero cost number cannot be matched through this
    ''' setter.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Only a non-empty list yields an InQuery criteria for Cost_NR; a Nothing list throws on the
    ''' Count check.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            cr.colname = "Cost_NR"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Like every IsNull and IsNotNull setter here, this calls AddCriteria on each call with no
    ''' input check, passing String.Empty and the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
End Class
