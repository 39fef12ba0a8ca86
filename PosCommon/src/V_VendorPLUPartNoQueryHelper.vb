''' <summary>
''' Adds filter criteria to the inherited DataQuery for a vendor PLU/part-number view, one criterion
''' per SetWhere call, so several calls pile up on the same query. Scalar setters go through
''' m_DataQuery.AddCriteria with a column name, a value, a type tag ("Decimal" or "String") and an
''' operator. List setters instead fill in a DataQueryCriteria taken from
''' DataQuery.NewQueryCriteria. Blank, whitespace-only or Nothing inputs, and empty lists, add
''' nothing, so callers can pass unfilled search fields without guarding them.
''' </summary>
Public Class V_VendorPLUPartNoQueryHelper
Inherits GalriVik.BaseQueryHelper 
			
    Public Sub New() 
    End Sub
	''' <summary>
	''' Unlike SetWhere_VendorPartNo_IN_List, this joins the values into one quoted, comma-separated
	''' text and stores it as NamedSubQuery instead of handing over the list itself. The list must
	''' not be Nothing, because Count is read first.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_In_List2(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
        Dim tmpStr As String = String.Empty
        ' An empty list leaves the query untouched, and no criteria object is requested.
        If values.Count > 0 Then
            qc = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "VendorPartNo"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Before the first item, no separator is added. Example:
            ' {"A12", "O'Neil"} gives 'A12','O''Neil'.
            tmpStr = "'"
            ' This flag marks the first pass, so every later item is preceded by the
            ' closing-quote, comma, opening-quote separator.
            Dim isFirst As Boolean = True
            For Each val As String In values
				If Not isFirst Then
                    tmpStr = tmpStr & "','"
                End If
                isFirst = False
                ' Each embedded single quote is doubled, so a value cannot end its quoted item
                ' early.
                tmpStr = tmpStr & Replace(val, "'", "''")
            Next
            tmpStr = tmpStr & "'"
            ' The outer quotes come from the initial "'" and the closing "'" just above, so one
            ' value "A12" yields 'A12'.
            qc.NamedSubQuery = tmpStr
        End If
	End Sub
	''' <summary>
	''' Only a numeric, non-zero value adds a filter, so 0 works as "no filter".
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' With late binding, value <> 0 compares the string numerically, so "0" and "0.00" are
		' both skipped. CDec then passes a Decimal, not the raw text. Example: "15" gives Item_ID
		' = 15, while "abc" fails IsNumeric and adds nothing.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Unlike the Equals setter, zero is allowed here: "0" adds Item_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			' The value is passed on as the original string, not converted with CDec, with the
			' "Decimal" tag beside it.
			m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' The caller's list is assigned to StaticInValues as is. An empty list adds nothing, and a
	''' Nothing list throws on Count.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
		If values.Count > 0 Then
			qc = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Item_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' IsNull needs no operand, so String.Empty fills the value slot. The "Decimal" tag still
	''' matches the column's type.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The value is checked for blanks only after trimming, but it is passed untrimmed, so " A1 "
	''' is compared with its spaces.
	''' </summary>
	Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Contains, StartsWith and EndsWith pass an extra True argument to AddCriteria, which
			' the plain Equals setter leaves out.
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Startswith , True)
		End If
	End Sub
	Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' The only difference from SetWhere_PLU_TX_Equals is the trailing True argument.
	''' </summary>
	Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' QueryOption picks the operator: "C" contains, "E" equals, "SW" starts with, "EW" ends with,
	''' and "ENC" equals with the True flag. Any other code adds nothing.
	''' </summary>
	Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Works the same way as the Item_ID list setter. The strings go into StaticInValues unquoted
	''' and unescaped, unlike the quoted text built by SetWhere_VendorPartNo_In_List2.
	''' </summary>
	Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
		If values.Count > 0 Then
			qc = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "PLU_TX"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_PLU_TX_IsNull()
		m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_PLU_TX_IsNotNull()
		m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same rule as Item_ID: a non-numeric, blank or zero value adds nothing, and anything else is
	''' converted with CDec before being added.
	''' </summary>
	Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' A zero value is accepted here, and the text goes through without CDec conversion.
	''' </summary>
	Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Part_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' A non-empty list becomes an InQuery criterion on Part_ID, with the strings kept as given.
	''' </summary>
	Public Sub SetWhere_Part_ID_IN_List(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
		If values.Count > 0 Then
			qc = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Part_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Part_ID_IsNull()
		m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Part_ID_IsNotNull()
		m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' An exact match on VendorPartNo, added only when the trimmed value is non-blank. The
	''' untrimmed value is what gets passed.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Startswith , True)
		End If
	End Sub
	Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Uses the same option codes and branch order as SetWhere_PLU_TX. For example, ("X9", "SW")
	''' adds a StartsWith criterion with True, while ("X9", "sw") is compared as different text and
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' This setter passes the list object itself as StaticInValues, whereas
	''' SetWhere_VendorPartNo_In_List2 builds a quoted string for NamedSubQuery.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
		If values.Count > 0 Then
			qc = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "VendorPartNo"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_VendorPartNo_IsNull()
		m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_VendorPartNo_IsNotNull()
		m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A zero Vendor_ID is treated as unset and skipped, and any other numeric text is converted
	''' with CDec.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' The raw string goes through without conversion, and "0" produces Vendor_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub
	Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
		If values.Count > 0 Then
			qc = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Vendor_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Vendor_ID_IsNull()
		m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Vendor_ID_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same numeric guard as the other ID Equals setters: blank, non-numeric or zero values add no
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Zero is not excluded here, and the value is not converted before being passed.
	''' </summary>
	Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' A non-empty list becomes an InQuery criterion on Store_Catalog_ID. An empty list adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
		If values.Count > 0 Then
			qc = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Store_Catalog_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Store_Catalog_ID_IsNull()
		m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Activ_YN is handled as text, so no numeric check or zero skip applies. Any non-blank value,
	''' such as "Y", is added as given.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith , True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Uses the same dispatch as SetWhere_PLU_TX. For example, ("N", "") goes to the "E" branch and
	''' adds Activ_YN = "N" without the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' A non-empty list becomes an InQuery criterion on Activ_YN. An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		Dim qc As GalriVik.DataQueryCriteria = Nothing
		If values.Count > 0 Then
			qc = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Activ_YN"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' The "String" tag matches the column type, and String.Empty fills the unused value slot.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Like the other IsNotNull setters, this adds its criterion without any condition, so each
	''' call adds one more.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
End Class
