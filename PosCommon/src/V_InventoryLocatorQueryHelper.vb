Option Explicit On
Option Strict On

''' <summary>
''' Each SetWhere method adds at most one condition for one column of the inventory-location view.
''' Blank, Nothing or unparseable input adds no condition at all, so callers can pass raw form
''' fields without checking them first.
''' </summary>
Public Class V_InventoryLocatorQueryHelper

    Inherits GalriVik.BaseQueryHelper

#Region "Item_ID"
    '2002-09-12 new for using in List data type
    ''' <summary>Sets Where condition for Item_ID to value</summary>
    ''' <param name="values">a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        ' Unlike the other IN_List methods, this one checks every entry. Nothing and non-numeric
        ' entries are dropped, and the rest are joined as text into NamedSubQuery rather than
        ' handed over as StaticInValues.
        Dim qc As GalriVik.DataQueryCriteria
        Dim strValue As String
        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            strValue = String.Empty
            For Each value As String In values
                ' Bad entries are skipped silently. A list holding only bad entries leaves
                ' strValue empty, and then no condition is created.
                If value Is Nothing OrElse Not IsNumeric(value) Then
                    Continue For
                End If
                ' The separator is written only before a second or later value, so skipped entries
                ' leave no leading, doubled or trailing comma.
                If strValue <> String.Empty Then
                    strValue = strValue & ", "
                End If
                ' CDec reads the entry under the current culture, but ToString(InvariantCulture)
                ' always writes "." as the decimal point. Example: {"12", " 7", "abc", Nothing,
                ' "12"} gives "12, 7, 12", and duplicates are kept. A numeric string beyond
                ' Decimal's range passes IsNumeric but makes CDec throw OverflowException.
                strValue = strValue & CDec(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Next
            ' The criteria object is only created when at least one entry survived, so an empty IN
            ' list is never produced here.
            If strValue <> String.Empty Then
                qc = DataQuery.NewQueryCriteria
                qc.colname = "Item_ID"
                qc.op = GalriVik.DataqueryOps.InQuery
                qc.NamedSubQuery = strValue
            End If
        End If

    End Sub
#End Region

#Region "Warehouse_ID"
    ''' <summary>Sets Where condition for Warehouse_ID to value.  It is equivalent to Where Warehouse_ID = value</summary>
    ''' <param name="value">The value to compare Warehouse_ID to</param>
    ''' <remarks>Warehouse_ID is a Long field</remarks>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero means "no filter": "0", "0.00" and "-0" all add nothing, so this method never
            ' matches Warehouse_ID 0. CDbl is used only for the zero test, and the value stored is
            ' CDec(value). A numeric string beyond Decimal's range passes this test but makes CDec
            ' throw OverflowException.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_ID greater than value.  It is equivalent to Where Warehouse_ID > value</summary>
    ''' <param name="value">The value to compare Warehouse_ID to</param>
    ''' <remarks>Warehouse_ID is a Long field</remarks>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unlike Equals, zero is accepted here, and the original string is passed instead of a
            ' converted number. For example, "0" yields Warehouse_ID > 0.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_ID which checks for any Warehouse_ID is in the list of values within the list. It is equivalent to Where Warehouse_ID In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on unchecked and unconverted, unlike SetWhere_Item_ID_IN_List2.
            ' An empty list adds nothing, and a Nothing list throws at values.Count.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Warehouse_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_ID equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IsNull()

        ' String.Empty only fills the value argument because a null test has no operand. This
        ' method takes no input, so it always adds its condition.
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Warehouse_ID not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Warehouse_Name_TX"
    ''' <summary>Sets Where condition for Warehouse_Name_TX to value.  It is equivalent to Where Warehouse_Name_TX = value</summary>
    ''' <param name="value">The value to compare Warehouse_Name_TX to</param>
    ''' <remarks>Warehouse_Name_TX is a String field</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. A non-blank value is passed untrimmed, so " Main "
        ' is compared with its spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_Name_TX containing value.  It is equivalent to Where Warehouse_Name_TX contains value</summary>
    ''' <param name="value">The value to compare Warehouse_Name_TX to</param>
    ''' <remarks>Warehouse_Name_TX is a String field</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is shared by Contains, StartsWith, EndsWith and EqualsNoCase. It
            ' is the only thing that separates EqualsNoCase from plain Equals.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps.Contains, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_Name_TX starting with value.  It is equivalent to Where Warehouse_Name_TX starting with value</summary>
    ''' <param name="value">The value to compare Warehouse_Name_TX to</param>
    ''' <remarks>Warehouse_Name_TX is a String field</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same input rule as Equals: blank adds nothing, and the value is passed untrimmed.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps.StartsWith, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_Name_TX ending with value.  It is equivalent to Where Warehouse_Name_TX ending with value</summary>
    ''' <param name="value">The value to compare Warehouse_Name_TX to</param>
    ''' <remarks>Warehouse_Name_TX is a String field</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same input rule as Equals: blank adds nothing, and the value is passed untrimmed.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps.EndsWith, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_Name_TX matching value ignoring case.  It is equivalent to Where lower(Warehouse_Name_TX) equals lower(value)</summary>
    ''' <param name="value">The value to compare Warehouse_Name_TX to</param>
    ''' <remarks>Warehouse_Name_TX is a String field</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same operator as SetWhere_Warehouse_Name_TX_Equals; only the trailing True differs.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets variable Where condition for Warehouse_Name_TX to one of a variety of comparisons based upon value of the QueryOption parameter</summary>
    ''' <param name="value">The value to compare Warehouse_Name_TX to</param>
    ''' <param name="QueryOption">Indicates the type of match to make
    ''' <para>E or blank      - Exact match (default)</para>
    ''' <para>C               - Contains</para>
    ''' <para>ENC             - Exact match that ignores case</para>
    ''' <para>SW              - Starts With</para>
    ''' <para>EW              - Ends With</para></param>
    ''' <remarks>Warehouse_Name_TX is a String field</remarks>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' The option must match one of the listed codes exactly. An option such as "X" matches no
        ' branch and adds no condition, even though value is non-blank.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then 'compare Warehouse_Name_TX containing value 
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps.Contains, GalriVik.DataqueryOps), True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  'compare Warehouse_Name_TX matching value. Consider value as string if no dataType speicified
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            ElseIf QueryOption = "SW" Then  'compare Warehouse_Name_TX starting with value
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps.StartsWith, GalriVik.DataqueryOps), True)
            ElseIf QueryOption = "EW" Then  'compare Warehouse_Name_TX ending with value
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps.EndsWith, GalriVik.DataqueryOps), True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then  'compare Warehouse_Name_TX matching value ignoring case. Consider value as string if no dataType speicified
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps), True)
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_Name_TX which checks for any Warehouse_Name_TX is in the list of values within the list. It is equivalent to Where Warehouse_Name_TX In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing, and a Nothing list
            ' throws at values.Count.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Warehouse_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Warehouse_Name_TX equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Warehouse_Name_TX not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Item_ID"
    ''' <summary>Sets Where condition for Item_ID to value.  It is equivalent to Where Item_ID = value</summary>
    ''' <param name="value">The value to compare Item_ID to</param>
    ''' <remarks>Item_ID is a Long field</remarks>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero adds no condition, so Item_ID 0 cannot be matched here. A numeric string beyond
            ' Decimal's range makes CDec throw OverflowException.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Item_ID greater than value.  It is equivalent to Where Item_ID > value</summary>
    ''' <param name="value">The value to compare Item_ID to</param>
    ''' <remarks>Item_ID is a Long field</remarks>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted. For example, "0"
            ' yields Item_ID > 0.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Item_ID which checks for any Item_ID is in the list of values within the list. It is equivalent to Where Item_ID In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are not filtered or converted here; SetWhere_Item_ID_IN_List2 does that. An
            ' empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Item_ID equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Item_ID not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Inventory"
    ''' <summary>Sets Where condition for Inventory to value.  It is equivalent to Where Inventory = value</summary>
    ''' <param name="value">The value to compare Inventory to</param>
    ''' <remarks>Inventory is a Long field</remarks>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' An on-hand quantity of zero cannot be matched through this method, because "0" adds
            ' no condition. Use SetWhere_Inventory_IN_List with "0" to match it.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Inventory greater than value.  It is equivalent to Where Inventory > value</summary>
    ''' <param name="value">The value to compare Inventory to</param>
    ''' <remarks>Inventory is a Long field</remarks>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero and negative numbers are accepted. For example, "-1" yields Inventory > -1, and
            ' the string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Inventory", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Inventory which checks for any Inventory is in the list of values within the list. It is equivalent to Where Inventory In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing, and a Nothing list
            ' throws at values.Count.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Inventory"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Inventory equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_IsNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Inventory not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_IsNotNull()

        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Invoice_Qty"
    ''' <summary>Sets Where condition for Invoice_Qty to value.  It is equivalent to Where Invoice_Qty = value</summary>
    ''' <param name="value">The value to compare Invoice_Qty to</param>
    ''' <remarks>Invoice_Qty is a Long field</remarks>
    Public Sub SetWhere_Invoice_Qty_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition, so Invoice_Qty = 0 needs the IN_List form. A value beyond
            ' Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Invoice_Qty", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Invoice_Qty greater than value.  It is equivalent to Where Invoice_Qty > value</summary>
    ''' <param name="value">The value to compare Invoice_Qty to</param>
    ''' <remarks>Invoice_Qty is a Long field</remarks>
    Public Sub SetWhere_Invoice_Qty_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Invoice_Qty", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Invoice_Qty which checks for any Invoice_Qty is in the list of values within the list. It is equivalent to Where Invoice_Qty In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Invoice_Qty_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Invoice_Qty"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Invoice_Qty equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Invoice_Qty_IsNull()

        m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Invoice_Qty not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Invoice_Qty_IsNotNull()

        m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Order_Qty"
    ''' <summary>Sets Where condition for Order_Qty to value.  It is equivalent to Where Order_Qty = value</summary>
    ''' <param name="value">The value to compare Order_Qty to</param>
    ''' <remarks>Order_Qty is a Long field</remarks>
    Public Sub SetWhere_Order_Qty_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition, so Order_Qty = 0 needs the IN_List form. A value beyond
            ' Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Order_Qty", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Order_Qty greater than value.  It is equivalent to Where Order_Qty > value</summary>
    ''' <param name="value">The value to compare Order_Qty to</param>
    ''' <remarks>Order_Qty is a Long field</remarks>
    Public Sub SetWhere_Order_Qty_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Order_Qty", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Order_Qty which checks for any Order_Qty is in the list of values within the list. It is equivalent to Where Order_Qty In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Order_Qty_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Order_Qty"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Order_Qty equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Order_Qty_IsNull()

        m_DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Order_Qty not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Order_Qty_IsNotNull()

        m_DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Ship_DT"
    ''' <summary>Sets Where condition for Ship_DT to value.  It is equivalent to Where Ship_DT = value</summary>
    ''' <param name="value">The value to compare Ship_DT to</param>
    ''' <remarks>Ship_DT is a DateTime field</remarks>
    Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsDate and CDate read the text under the current culture, so the day and month order
            ' of a typed date depends on the machine's regional settings. Text that is not a date
            ' adds no condition.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Ship_DT", CDate(value), "DateTime", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>equivalent to Where Ship_DT >= StartValue and Ship_DT &lt; EndValue</summary>
    ''' <param name="StartValue">The beginning of the date range</param>
    ''' <param name="EndValue">The end of the date range</param>
    ''' <remarks>Ship_DT is a DateTime field</remarks>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' The two-argument overload always asks for truncation.
        SetWhere_Ship_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>Sets Where condition for Ship_DT to a date range.  It is equivalent to Where Ship_DT >= StartValue and Ship_DT &lt; EndValue</summary>
    ''' <param name="StartValue">The beginning of the date range</param>
    ''' <param name="EndValue">The end of the date range</param>
    ''' <param name="TruncDateField">Indicates whether or not to truncate the date.  Defaults to True.</param>
    ''' <remarks>Ship_DT is a DateTime field</remarks>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Nothing is added unless StartValue is non-blank. A valid EndValue on its own is ignored.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) is False, so a missing or unparseable EndValue does not fail. It
            ' drops to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Ship_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = CType(GalriVik.DataqueryOps.Between, GalriVik.DataqueryOps)
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Ship_DT"
                    .value = CDate(StartValue)
                    .op = CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps)
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Ship_DT to a date or date range while truncating the date.  It is equivalent to Where Ship_DT = DateValue(value) which is SQL syntax for Where Ship_DT >= value and Ship_DT &lt; value+1</summary>
    ''' <param name="value">The date value to compare Ship_DT to</param>
    ''' <remarks>Ship_DT is a DateTime field</remarks>
    Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)

        ' Blank or non-date input adds no condition. Unlike SetWhere_Ship_DT_Range, the caller
        ' cannot turn truncation off here.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Ship_DT"
                    .value = CDate(value)
                    .op = CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps)
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Ship_DT to value.  It is equivalent to Where Ship_DT > value</summary>
    ''' <param name="value">The value to compare Ship_DT to</param>
    ''' <remarks>Ship_DT is a DateTime field</remarks>
    Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As Date)

        ' There is no guard here. A Date cannot be null, so a caller passing Nothing gets Date's
        ' default value, and the condition compares against that earliest date instead of being
        ' skipped.
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Ship_DT to value.  It is equivalent to Where Ship_DT &lt; value</summary>
    ''' <param name="value">The value to compare Ship_DT to</param>
    ''' <remarks>Ship_DT is a DateTime field</remarks>
    Public Sub SetWhere_Ship_DT_LessThan(ByVal value As Date)

        ' There is no guard here. A Date cannot be null, so a caller passing Nothing compares
        ' against Date's default value.
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", CType(GalriVik.DataqueryOps.LessThan, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Ship_DT equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ship_DT_IsNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Ship_DT not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ship_DT_IsNotNull()

        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Product_Exp_DT"
    ''' <summary>Sets Where condition for Product_Exp_DT to value.  It is equivalent to Where Product_Exp_DT = value</summary>
    ''' <param name="value">The value to compare Product_Exp_DT to</param>
    ''' <remarks>Product_Exp_DT is a DateTime field</remarks>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The date text is parsed under the current culture. Text that is not a date adds no
            ' condition.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>equivalent to Where Product_Exp_DT >= StartValue and Product_Exp_DT &lt; EndValue</summary>
    ''' <param name="StartValue">The beginning of the date range</param>
    ''' <param name="EndValue">The end of the date range</param>
    ''' <remarks>Product_Exp_DT is a DateTime field</remarks>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' The two-argument overload always asks for truncation.
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>Sets Where condition for Product_Exp_DT to a date range.  It is equivalent to Where Product_Exp_DT >= StartValue and Product_Exp_DT &lt; EndValue</summary>
    ''' <param name="StartValue">The beginning of the date range</param>
    ''' <param name="EndValue">The end of the date range</param>
    ''' <param name="TruncDateField">Indicates whether or not to truncate the date.  Defaults to True.</param>
    ''' <remarks>Product_Exp_DT is a DateTime field</remarks>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Nothing is added unless StartValue is non-blank. A valid EndValue on its own is ignored.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) is False, so a missing or unparseable EndValue drops to the
            ' single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = CType(GalriVik.DataqueryOps.Between, GalriVik.DataqueryOps)
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CDate(StartValue)
                    .op = CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps)
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Product_Exp_DT to a date or date range while truncating the date.  It is equivalent to Where Product_Exp_DT = DateValue(value) which is SQL syntax for Where Product_Exp_DT >= value and Product_Exp_DT &lt; value+1</summary>
    ''' <param name="value">The date value to compare Product_Exp_DT to</param>
    ''' <remarks>Product_Exp_DT is a DateTime field</remarks>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)

        ' Blank or non-date input adds no condition. Truncation is always on here.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CDate(value)
                    .op = CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps)
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Product_Exp_DT to value.  It is equivalent to Where Product_Exp_DT > value</summary>
    ''' <param name="value">The value to compare Product_Exp_DT to</param>
    ''' <remarks>Product_Exp_DT is a DateTime field</remarks>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)

        ' A Date cannot be null, so Nothing from a caller becomes Date's default value rather than
        ' skipping the condition.
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Product_Exp_DT to value.  It is equivalent to Where Product_Exp_DT &lt; value</summary>
    ''' <param name="value">The value to compare Product_Exp_DT to</param>
    ''' <remarks>Product_Exp_DT is a DateTime field</remarks>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)

        ' A Date cannot be null, so Nothing from a caller becomes Date's default value rather than
        ' skipping the condition.
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", CType(GalriVik.DataqueryOps.LessThan, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Product_Exp_DT equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Product_Exp_DT_IsNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Product_Exp_DT not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()

        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Current_Min_Qty"
    ''' <summary>Sets Where condition for Current_Min_Qty to value.  It is equivalent to Where Current_Min_Qty = value</summary>
    ''' <param name="value">The value to compare Current_Min_Qty to</param>
    ''' <remarks>Current_Min_Qty is a Long field</remarks>
    Public Sub SetWhere_Current_Min_Qty_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition, so a zero minimum cannot be matched through this method. A
            ' value beyond Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Current_Min_Qty", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Qty greater than value.  It is equivalent to Where Current_Min_Qty > value</summary>
    ''' <param name="value">The value to compare Current_Min_Qty to</param>
    ''' <remarks>Current_Min_Qty is a Long field</remarks>
    Public Sub SetWhere_Current_Min_Qty_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Current_Min_Qty", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Qty which checks for any Current_Min_Qty is in the list of values within the list. It is equivalent to Where Current_Min_Qty In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Min_Qty_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Current_Min_Qty"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Qty equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Min_Qty_IsNull()

        m_DataQuery.AddCriteria("Current_Min_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Qty not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Min_Qty_IsNotNull()

        m_DataQuery.AddCriteria("Current_Min_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Current_Max_Qty"
    ''' <summary>Sets Where condition for Current_Max_Qty to value.  It is equivalent to Where Current_Max_Qty = value</summary>
    ''' <param name="value">The value to compare Current_Max_Qty to</param>
    ''' <remarks>Current_Max_Qty is a Long field</remarks>
    Public Sub SetWhere_Current_Max_Qty_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition. A value beyond Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Current_Max_Qty", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Max_Qty greater than value.  It is equivalent to Where Current_Max_Qty > value</summary>
    ''' <param name="value">The value to compare Current_Max_Qty to</param>
    ''' <remarks>Current_Max_Qty is a Long field</remarks>
    Public Sub SetWhere_Current_Max_Qty_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Current_Max_Qty", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Max_Qty which checks for any Current_Max_Qty is in the list of values within the list. It is equivalent to Where Current_Max_Qty In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Max_Qty_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Current_Max_Qty"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Max_Qty equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Max_Qty_IsNull()

        m_DataQuery.AddCriteria("Current_Max_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Current_Max_Qty not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Max_Qty_IsNotNull()

        m_DataQuery.AddCriteria("Current_Max_Qty", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "PO_BackOrdered_NR"
    ''' <summary>Sets Where condition for PO_BackOrdered_NR to value.  It is equivalent to Where PO_BackOrdered_NR = value</summary>
    ''' <param name="value">The value to compare PO_BackOrdered_NR to</param>
    ''' <remarks>PO_BackOrdered_NR is a Long field</remarks>
    Public Sub SetWhere_PO_BackOrdered_NR_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition. A value beyond Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("PO_BackOrdered_NR", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for PO_BackOrdered_NR greater than value.  It is equivalent to Where PO_BackOrdered_NR > value</summary>
    ''' <param name="value">The value to compare PO_BackOrdered_NR to</param>
    ''' <remarks>PO_BackOrdered_NR is a Long field</remarks>
    Public Sub SetWhere_PO_BackOrdered_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted. For example, "0"
            ' yields PO_BackOrdered_NR > 0.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("PO_BackOrdered_NR", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for PO_BackOrdered_NR which checks for any PO_BackOrdered_NR is in the list of values within the list. It is equivalent to Where PO_BackOrdered_NR In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PO_BackOrdered_NR_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "PO_BackOrdered_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for PO_BackOrdered_NR equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_PO_BackOrdered_NR_IsNull()

        m_DataQuery.AddCriteria("PO_BackOrdered_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for PO_BackOrdered_NR not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_PO_BackOrdered_NR_IsNotNull()

        m_DataQuery.AddCriteria("PO_BackOrdered_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Current_Min_Order_Qty_NR"
    ''' <summary>Sets Where condition for Current_Min_Order_Qty_NR to value.  It is equivalent to Where Current_Min_Order_Qty_NR = value</summary>
    ''' <param name="value">The value to compare Current_Min_Order_Qty_NR to</param>
    ''' <remarks>Current_Min_Order_Qty_NR is a Long field</remarks>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition. A value beyond Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Order_Qty_NR greater than value.  It is equivalent to Where Current_Min_Order_Qty_NR > value</summary>
    ''' <param name="value">The value to compare Current_Min_Order_Qty_NR to</param>
    ''' <remarks>Current_Min_Order_Qty_NR is a Long field</remarks>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Order_Qty_NR which checks for any Current_Min_Order_Qty_NR is in the list of values within the list. It is equivalent to Where Current_Min_Order_Qty_NR In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Current_Min_Order_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Order_Qty_NR equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNull()

        m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Current_Min_Order_Qty_NR not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Current_Order_Multiplier_NR"
    ''' <summary>Sets Where condition for Current_Order_Multiplier_NR to value.  It is equivalent to Where Current_Order_Multiplier_NR = value</summary>
    ''' <param name="value">The value to compare Current_Order_Multiplier_NR to</param>
    ''' <remarks>Current_Order_Multiplier_NR is a Long field</remarks>
    Public Sub SetWhere_Current_Order_Multiplier_NR_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition. A value beyond Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Current_Order_Multiplier_NR", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Order_Multiplier_NR greater than value.  It is equivalent to Where Current_Order_Multiplier_NR > value</summary>
    ''' <param name="value">The value to compare Current_Order_Multiplier_NR to</param>
    ''' <remarks>Current_Order_Multiplier_NR is a Long field</remarks>
    Public Sub SetWhere_Current_Order_Multiplier_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Current_Order_Multiplier_NR", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Order_Multiplier_NR which checks for any Current_Order_Multiplier_NR is in the list of values within the list. It is equivalent to Where Current_Order_Multiplier_NR In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Order_Multiplier_NR_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Current_Order_Multiplier_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Current_Order_Multiplier_NR equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Order_Multiplier_NR_IsNull()

        m_DataQuery.AddCriteria("Current_Order_Multiplier_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Current_Order_Multiplier_NR not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Current_Order_Multiplier_NR_IsNotNull()

        m_DataQuery.AddCriteria("Current_Order_Multiplier_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Skid_NR"
    ''' <summary>Sets Where condition for Skid_NR to value.  It is equivalent to Where Skid_NR = value</summary>
    ''' <param name="value">The value to compare Skid_NR to</param>
    ''' <remarks>Skid_NR is a Long field</remarks>
    Public Sub SetWhere_Skid_NR_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition. A value beyond Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Skid_NR", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Skid_NR greater than value.  It is equivalent to Where Skid_NR > value</summary>
    ''' <param name="value">The value to compare Skid_NR to</param>
    ''' <remarks>Skid_NR is a Long field</remarks>
    Public Sub SetWhere_Skid_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Skid_NR", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Skid_NR which checks for any Skid_NR is in the list of values within the list. It is equivalent to Where Skid_NR In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Skid_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Skid_NR equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Skid_NR_IsNull()

        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Skid_NR not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Skid_NR_IsNotNull()

        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Primary_Warehouse_YN"
    ''' <summary>Sets Where condition for Primary_Warehouse_YN to value.  It is equivalent to Where Primary_Warehouse_YN = value</summary>
    ''' <param name="value">The value to compare Primary_Warehouse_YN to</param>
    ''' <remarks>Primary_Warehouse_YN is a String field</remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. A non-blank value is passed untrimmed, so "Y " keeps
        ' its trailing space.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
        End If

    End Sub

    ''' <summary>Sets Where condition for Primary_Warehouse_YN containing value.  It is equivalent to Where Primary_Warehouse_YN contains value</summary>
    ''' <param name="value">The value to compare Primary_Warehouse_YN to</param>
    ''' <remarks>Primary_Warehouse_YN is a String field</remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True here is the same flag used by EqualsNoCase.
            m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps.Contains, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets Where condition for Primary_Warehouse_YN starting with value.  It is equivalent to Where Primary_Warehouse_YN starting with value</summary>
    ''' <param name="value">The value to compare Primary_Warehouse_YN to</param>
    ''' <remarks>Primary_Warehouse_YN is a String field</remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps.StartsWith, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets Where condition for Primary_Warehouse_YN ending with value.  It is equivalent to Where Primary_Warehouse_YN ending with value</summary>
    ''' <param name="value">The value to compare Primary_Warehouse_YN to</param>
    ''' <remarks>Primary_Warehouse_YN is a String field</remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps.EndsWith, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets Where condition for Primary_Warehouse_YN matching value ignoring case.  It is equivalent to Where lower(Primary_Warehouse_YN) equals lower(value)</summary>
    ''' <param name="value">The value to compare Primary_Warehouse_YN to</param>
    ''' <remarks>Primary_Warehouse_YN is a String field</remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same operator as SetWhere_Primary_Warehouse_YN_Equals; only the trailing True
            ' differs.
            m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps), True)
        End If

    End Sub

    ''' <summary>Sets variable Where condition for Primary_Warehouse_YN to one of a variety of comparisons based upon value of the QueryOption parameter</summary>
    ''' <param name="value">The value to compare Primary_Warehouse_YN to</param>
    ''' <param name="QueryOption">Indicates the type of match to make
    ''' <para>E or blank      - Exact match (default)</para>
    ''' <para>C               - Contains</para>
    ''' <para>ENC             - Exact match that ignores case</para>
    ''' <para>SW              - Starts With</para>
    ''' <para>EW              - Ends With</para></param>
    ''' <remarks>Primary_Warehouse_YN is a String field</remarks>
    Public Sub SetWhere_Primary_Warehouse_YN(ByVal value As String, ByVal QueryOption As String)

        ' An option that matches none of the listed codes adds no condition, even though value is
        ' non-blank.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then 'compare Primary_Warehouse_YN containing value 
                m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps.Contains, GalriVik.DataqueryOps), True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  'compare Primary_Warehouse_YN matching value. Consider value as string if no dataType speicified
                m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            ElseIf QueryOption = "SW" Then  'compare Primary_Warehouse_YN starting with value
                m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps.StartsWith, GalriVik.DataqueryOps), True)
            ElseIf QueryOption = "EW" Then  'compare Primary_Warehouse_YN ending with value
                m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps.EndsWith, GalriVik.DataqueryOps), True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then  'compare Primary_Warehouse_YN matching value ignoring case. Consider value as string if no dataType speicified
                m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps), True)
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Primary_Warehouse_YN which checks for any Primary_Warehouse_YN is in the list of values within the list. It is equivalent to Where Primary_Warehouse_YN In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing, and a Nothing list
            ' throws at values.Count.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Primary_Warehouse_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Primary_Warehouse_YN equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_IsNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Primary_Warehouse_YN not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Primary_Warehouse_YN_IsNotNull()

        m_DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region

#Region "Case_Qty_NR"
    ''' <summary>Sets Where condition for Case_Qty_NR to value.  It is equivalent to Where Case_Qty_NR = value</summary>
    ''' <param name="value">The value to compare Case_Qty_NR to</param>
    ''' <remarks>Case_Qty_NR is a Long field</remarks>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)

        ' Nothing, empty and whitespace-only input add no condition.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "0" adds no condition, so a zero case quantity needs the IN_List form. A value
            ' beyond Decimal's range makes CDec throw.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", CType(GalriVik.DataqueryOps._Equals, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Case_Qty_NR greater than value.  It is equivalent to Where Case_Qty_NR > value</summary>
    ''' <param name="value">The value to compare Case_Qty_NR to</param>
    ''' <remarks>Case_Qty_NR is a Long field</remarks>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero is accepted, and the original string is passed unconverted.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", CType(GalriVik.DataqueryOps.GreaterThan, GalriVik.DataqueryOps))
            End If
        End If

    End Sub

    ''' <summary>Sets Where condition for Case_Qty_NR which checks for any Case_Qty_NR is in the list of values within the list. It is equivalent to Where Case_Qty_NR In (value1, value2, ...)</summary>
    ''' <param name="values">a List of value is a list of string of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
        Dim qc As GalriVik.DataQueryCriteria

        'set a where condition like "in (..., ...)"
        If values.Count > 0 Then
            ' Entries are passed on as given. An empty list adds nothing.
            qc = DataQuery.NewQueryCriteria
            qc.colname = "Case_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>Sets Where condition for Case_Qty_NR equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Case_Qty_NR_IsNull()

        ' Always adds its condition. The empty string only fills the value argument.
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNull, GalriVik.DataqueryOps))

    End Sub

    ''' <summary>Sets Where condition for Case_Qty_NR not equal to null.</summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", CType(GalriVik.DataqueryOps.IsNotNull, GalriVik.DataqueryOps))

    End Sub
#End Region


End Class
