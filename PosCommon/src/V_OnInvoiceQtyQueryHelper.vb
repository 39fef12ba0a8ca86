' Builds filter conditions on four numeric columns of an invoice-quantity view by writing into the
' data query that the inherited base helper holds. Each column gets the same five setters:
' equality, greater-than, an IN list, and null or not-null tests. Inputs arrive as strings and are
' checked before use, so a blank or unusable value leaves the query unchanged. The setters are
' independent, so a caller can apply any mix of them to the same query.
#Region "Imports statements"

#End Region

#Region "V_OnInvoiceQtyQueryHelper"
Public Class V_OnInvoiceQtyQueryHelper
    Inherits GalriVik.BaseQueryHelper
 

#Region "Item_ID"
	#Region "Where"
		''' <summary>
		''' The value must be non-blank, numeric and not zero before anything is added. For example,
		''' "12" adds Item_ID equal to 12 as a Decimal, while "0", "0.00", "abc" or "   " add
		''' nothing, so a zero is treated as no filter. The zero test goes through CDbl, so any
		''' spelling of zero is skipped.
		''' </summary>
		Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Item_ID", CType(value, System.Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		''' <summary>
		''' Unlike the Equals setter, zero is accepted here, so "0" adds Item_ID greater than 0. The
		''' original string is passed on as it is, not converted to Decimal, and is labelled
		''' "Decimal" for the query to interpret.
		''' </summary>
		Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
				m_DataQuery.AddCriteria("Item_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
			End If
		End Sub
		''' <summary>
		''' Takes a new criterion from the base query's NewQueryCriteria and fills in the column,
		''' the IN operator and the list itself as static values. An empty list skips this entirely,
		''' and the entries are not checked as numbers.
		''' </summary>
		Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Item_ID"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		''' <summary>
		''' The null tests compare against no value, so an empty string fills the value argument.
		''' </summary>
		Public Sub SetWhere_Item_ID_IsNull()
			m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Item_ID_IsNotNull()
			m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region

#Region "Warehouse_ID"
	#Region "Where"
		''' <summary>
		''' Warehouse_ID follows the same rules as Item_ID: a null, blank, non-numeric or zero input
		''' adds no condition.
		''' </summary>
		Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Warehouse_ID", CType(value, System.Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
				m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
			End If
		End Sub
		Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Warehouse_ID"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		Public Sub SetWhere_Warehouse_ID_IsNull()
			m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Warehouse_ID_IsNotNull()
			m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region

#Region "Qty_NR"
	#Region "Where"
		''' <summary>
		''' Because zero is skipped, this setter cannot ask for a quantity of exactly zero. That
		''' needs the IN list with "0", while GreaterThan("0") only reaches positive quantities.
		''' </summary>
		Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Qty_NR", CType(value, System.Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		''' <summary>
		''' A negative input such as "-1" passes the IsNumeric check and is kept, which widens the
		''' filter to include zero quantities.
		''' </summary>
		Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
				m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
			End If
		End Sub
		Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Qty_NR"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		Public Sub SetWhere_Qty_NR_IsNull()
			m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Qty_NR_IsNotNull()
			m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region

#Region "Kit_Invoice_Dtl_ID"
	#Region "Where"
		''' <summary>
		''' The same numeric checks apply to Kit_Invoice_Dtl_ID, so a zero or blank id leaves the
		''' query as it was.
		''' </summary>
		Public Sub SetWhere_Kit_Invoice_Dtl_ID_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Kit_Invoice_Dtl_ID", CType(value, System.Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		Public Sub SetWhere_Kit_Invoice_Dtl_ID_GreaterThan(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
				m_DataQuery.AddCriteria("Kit_Invoice_Dtl_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
			End If
		End Sub
		Public Sub SetWhere_Kit_Invoice_Dtl_ID_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Kit_Invoice_Dtl_ID"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		Public Sub SetWhere_Kit_Invoice_Dtl_ID_IsNull()
			m_DataQuery.AddCriteria("Kit_Invoice_Dtl_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Kit_Invoice_Dtl_ID_IsNotNull()
			m_DataQuery.AddCriteria("Kit_Invoice_Dtl_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region


End Class
#End Region
