' Builds the filter criteria for a dead-stock report query, with one group of SetWhere methods for
' each column it can filter on. Each method checks its input and then either calls
' m_DataQuery.AddCriteria with a column name, a value, a data-type name and a DataqueryOps
' operator, or fills in a DataQueryCriteria object directly. Blank input adds nothing, so a caller
' can pass raw form fields straight in and only the filled ones take effect. Text columns get
' Equals, Contains, StartsWith, EndsWith and EqualsNoCase variants plus a dispatcher keyed by a
' short option code. ID and quantity columns are checked with IsNumeric, and Sale_DT is checked
' with IsDate.
Imports GalriVik

''' <summary>
''' All state lives in m_DataQuery; this class holds no fields of its own. The setters do not call
''' one another, except the two-argument Sale_DT_Range overload.
''' </summary>
Public Class V_DeadStockReportQueryHelper : Inherits BaseQueryHelper
	

	''' <summary>
	''' Unlike SetWhere_Qty_Sold_NR_Equals, this setter does not skip zero. An input of "0" still
	''' adds a Qty_Sold_NR less-than criterion.
	''' </summary>
	Sub SetWhere_Qty_Sold_NR_LessThan(value As String)
		' VB's string comparison treats Nothing and "" as equal, so the first test rejects both.
		' The Trim test then rejects whitespace-only input such as "   ". No criterion is added in
		' any of these cases.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) Then
				' The checked string is passed to AddCriteria unconverted, together with the
				' "Decimal" type name. The Equals setters, by contrast, convert the text to a
				' Decimal themselves.
				m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.LessThan)
			End If
		End If
	End Sub

	''' <summary>
	''' Follows the same blank-input guard as the setter above. It also treats a numeric value of
	''' zero as "no filter".
	''' </summary>
	Sub SetWhere_Item_ID_Equals(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' CDbl turns "0", "0.00" and "-0" into 0, so none of them adds a criterion. "12"
			' passes both tests and becomes Item_ID = 12.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				' CType converts the string to Decimal before it is stored. A string that
				' IsNumeric accepts but that lies outside Decimal's range, such as "1E300", raises
				' an OverflowException here.
				m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Zero is allowed here, so "0" adds Item_ID &gt; 0. Like the LessThan setter, it passes the
	''' original string rather than a converted number.
	''' </summary>
	Sub SetWhere_Item_ID_GreaterThan(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. A list that is Nothing throws at values.Count, because this
	''' method has no null guard, unlike the single-value setters.
	''' </summary>
	Sub SetWhere_Item_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			' The criterion is obtained through the DataQuery type name, not through m_DataQuery.
			' It is filled in locally, and AddCriteria is not called.
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Item_ID"
			c.op = DataqueryOps.InQuery
			' The caller's whole list becomes the in-list values. Its entries are not checked for
			' being numeric or blank, which differs from SetWhere_Item_ID_Equals.
			c.StaticInValues = values
		End If
	End Sub
	
	
	''' <summary>
	''' Takes no input, so it always reaches AddCriteria. String.Empty stands in for the value
	''' because the IsNull operator needs none.
	''' </summary>
	Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' The counterpart of IsNull, built the same way. The "Decimal" type name matches the other
	''' Item_ID setters.
	''' </summary>
	Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	'ItemNo
	Sub SetWhere_ItemNo_Equals(Value As String)
		' Only the guard looks at the trimmed text. The original string is what gets stored, so "
		' A12 " is matched with its spaces. This call omits the trailing True argument that the
		' Contains, StartsWith, EndsWith and EqualsNoCase variants pass.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_ItemNo_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' Contains and the other pattern operators all pass True as the last AddCriteria
			' argument. Plain Equals leaves that argument off.
			m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_ItemNo_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_ItemNo_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	''' <summary>
	''' Differs from SetWhere_ItemNo_Equals only in passing True as the last argument. The operator
	''' is _Equals in both.
	''' </summary>
	Sub SetWhere_ItemNo_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Maps an option code to one of the setters above. "C" means Contains, "E" or empty means
	''' Equals, "SW" means StartsWith, "EW" means EndsWith and "ENC" means Equals with the True
	''' flag. Any other code, such as "X", adds no criterion at all.
	''' </summary>
	Sub SetWhere_ItemNo(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' These are plain string comparisons. Because VB treats a Nothing string as equal to
			' String.Empty, a QueryOption of Nothing takes the "E" branch.
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same shape as the Item_ID in-list. Here the values are ItemNo strings, stored as given,
	''' untrimmed.
	''' </summary>
	Sub SetWhere_ItemNo_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "ItemNo"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	''' <summary>
	''' Unconditional, like the other IsNull setters. It uses the "String" type name because ItemNo
	''' is filtered as text.
	''' </summary>
	Sub SetWhere_ItemNo_IsNull()
		m_DataQuery.AddCriteria("ItemNo", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_ItemNo_IsNotNull()
		m_DataQuery.AddCriteria("ItemNo", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Mfg_Name_TX
	Sub SetWhere_Mfg_Name_TX_Equals(Value As String)
		' Mfg_Name_TX repeats the ItemNo pattern column for column. Only the column name passed to
		' AddCriteria changes.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Mfg_Name_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Mfg_Name_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Mfg_Name_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Mfg_Name_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: Value "Acme" with option "SW" adds a StartsWith criterion with the True flag. Value
	''' "  " with any option adds nothing, because the blank guard comes before the option check.
	''' </summary>
	Sub SetWhere_Mfg_Name_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list is a no-op. A Nothing list throws at Count.
	''' </summary>
	Sub SetWhere_Mfg_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Mfg_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Mfg_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Mfg_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Item_Name_TX
	Sub SetWhere_Item_Name_TX_Equals(Value As String)
		' Item_Name_TX follows the same text-column pattern. The value is stored without trimming.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Item_Name_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Item_Name_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Item_Name_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Item_Name_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: option "EW" with "Shirt" becomes EndsWith. Option "e" in lowercase matches no
	''' branch here, so nothing is added.
	''' </summary>
	Sub SetWhere_Item_Name_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds an InQuery criterion on Item_Name_TX from the caller's list. The list entries are not
	''' checked.
	''' </summary>
	Sub SetWhere_Item_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Item_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Item_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Item_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Style_TX
	Sub SetWhere_Style_TX_Equals(Value As String)
		' Style_TX uses the same text-column setters. Every string variant goes through the
		' Nothing-or-blank guard.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Style_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Style_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Style_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Style_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The option-code dispatch is the same as for ItemNo. An unknown or mistyped code silently
	''' adds no filter.
	''' </summary>
	Sub SetWhere_Style_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' As with the other in-lists, an empty list adds nothing.
	''' </summary>
	Sub SetWhere_Style_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Style_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Style_TX_IsNotNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Size_Unit_TX
	Sub SetWhere_Size_Unit_TX_Equals(Value As String)
		' Size_Unit_TX is filtered as a string through the same guard.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Size_Unit_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Size_Unit_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Size_Unit_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Size_Unit_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: ("ml", "C") becomes a Contains criterion with the True flag. ("ml", Nothing) takes
	''' the Equals branch, because Nothing compares equal to String.Empty.
	''' </summary>
	Sub SetWhere_Size_Unit_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Size_Unit_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' The in-list for Size_Unit_TX is built like the other columns' in-lists.
	''' </summary>
	Sub SetWhere_Size_Unit_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Size_Unit_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Size_Unit_TX_IsNull()
		m_DataQuery.AddCriteria("Size_Unit_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Size_Unit_TX_IsNotNull()
		m_DataQuery.AddCriteria("Size_Unit_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Color_Name_TX
	Sub SetWhere_Color_Name_TX_Equals(Value As String)
		' Color_Name_TX follows the same text-column pattern.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Color_Name_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Color_Name_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Color_Name_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Color_Name_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: ("Red", "ENC") takes the last branch and adds _Equals with True. ("Red", "E") adds
	''' _Equals without it.
	''' </summary>
	Sub SetWhere_Color_Name_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. A Nothing list throws at Count.
	''' </summary>
	Sub SetWhere_Color_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Color_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Color_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Color_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Category_ID
	Sub SetWhere_Category_ID_Equals(Value As String)
		' Category_ID shares Item_ID's numeric rules. Zero is skipped, and any other numeric text
		' is converted to Decimal.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				' Example: "7" becomes Category_ID = 7D. "abc" fails IsNumeric and adds nothing.
				m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Zero is allowed here, and the string itself is passed on unconverted.
	''' </summary>
	Sub SetWhere_Category_ID_GreaterThan(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' The list entries are not checked for being numeric before they become the in-list values.
	''' </summary>
	Sub SetWhere_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Category_ID"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	''' <summary>
	''' Unconditional. It uses the "Decimal" type name like the other Category_ID setters.
	''' </summary>
	Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	'Category_Name_TX
	Sub SetWhere_Category_Name_TX_Equals(Value As String)
		' Category_Name_TX follows the same text pattern as ItemNo.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Category_Name_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Category_Name_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Category_Name_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Category_Name_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' "C", "E" or empty, "SW", "EW" and "ENC" map here as they do for ItemNo. An empty option
	''' always means Equals without the True flag.
	''' </summary>
	Sub SetWhere_Category_Name_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the in-list criterion for Category_Name_TX.
	''' </summary>
	Sub SetWhere_Category_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Category_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Category_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Category_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Dept_ID
	Sub SetWhere_Dept_ID_Equals(Value As String)
		' Dept_ID follows the numeric-ID rules. "0" adds no criterion.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				' A value that is numeric but too large for Decimal throws at this conversion.
				m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Unlike Dept_ID_Equals, this setter accepts "0" and passes it as a string.
	''' </summary>
	Sub SetWhere_Dept_ID_GreaterThan(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list is a no-op. The entries are not checked.
	''' </summary>
	Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Dept_ID"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	'Dept_Name_TX
	Sub SetWhere_Dept_Name_TX_Equals(Value As String)
		' Dept_Name_TX follows the same text-column pattern.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Dept_Name_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Dept_Name_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Dept_Name_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Dept_Name_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: ("Sport", "SW") becomes StartsWith with the True flag. ("Sport", "Z") adds nothing.
	''' </summary>
	Sub SetWhere_Dept_Name_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the in-list criterion for Dept_Name_TX.
	''' </summary>
	Sub SetWhere_Dept_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Dept_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Dept_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Dept_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Sub_Category_ID
	Sub SetWhere_Sub_Category_ID_Equals(Value As String)
		' Sub_Category_ID shares the numeric-ID rules, including skipping zero.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				' Example: "3.0" passes both tests and becomes Sub_Category_ID = 3.0D.
				m_DataQuery.AddCriteria("Sub_Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Zero passes the check, and the raw string is handed to AddCriteria.
	''' </summary>
	Sub SetWhere_Sub_Category_ID_GreaterThan(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Sub_Category_ID"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Sub_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	'Sub_Category_Name_TX
	Sub SetWhere_Sub_Category_Name_TX_Equals(Value As String)
		' Sub_Category_Name_TX follows the text pattern. The value is stored untrimmed.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Sub_Category_Name_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Sub_Category_Name_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Sub_Category_Name_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Sub_Category_Name_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A blank Value adds nothing whatever the option. An unrecognised option also adds nothing.
	''' </summary>
	Sub SetWhere_Sub_Category_Name_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the in-list criterion for Sub_Category_Name_TX.
	''' </summary>
	Sub SetWhere_Sub_Category_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Sub_Category_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Sub_Category_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Sub_Category_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Store_ID
	Sub SetWhere_Store_ID_Equals(Value As String)
		' Store_ID follows the numeric-ID rules. "0" is treated as no filter.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				' Example: "15" becomes Store_ID = 15D through CType.
				m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Accepts zero, unlike SetWhere_Store_ID_Equals.
	''' </summary>
	Sub SetWhere_Store_ID_GreaterThan(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. A Nothing list throws at Count.
	''' </summary>
	Sub SetWhere_Store_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Store_ID"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Store_ID_IsNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Store_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	'Store_Name_TX
	Sub SetWhere_Store_Name_TX_Equals(Value As String)
		' Store_Name_TX follows the same text-column pattern.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Sub SetWhere_Store_Name_TX_Contains(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Sub SetWhere_Store_Name_TX_StartsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Store_Name_TX_EndsWith(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	
	Sub SetWhere_Store_Name_TX_EqualsNoCase(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: ("North", "") matches the "E" branch and adds _Equals without the True flag.
	''' </summary>
	Sub SetWhere_Store_Name_TX(Value As String, QueryOption As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the in-list criterion for Store_Name_TX.
	''' </summary>
	Sub SetWhere_Store_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Store_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	Sub SetWhere_Store_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Store_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	'Qty_Sold_NR
	Sub SetWhere_Qty_Sold_NR_Equals(Value As String)
		' Because zero is skipped, "0" adds nothing here. SetWhere_Qty_Sold_NR_LessThan and
		' SetWhere_Qty_Sold_NR_GreaterThan both accept zero.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				' Example: "4" becomes Qty_Sold_NR = 4D. A numeric string beyond Decimal's range
				' throws here.
				m_DataQuery.AddCriteria("Qty_Sold_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Passes the original string, so "0" adds Qty_Sold_NR &gt; 0.
	''' </summary>
	Sub SetWhere_Qty_Sold_NR_GreaterThan(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' The quantity strings in the list are not checked before use.
	''' </summary>
	Sub SetWhere_Qty_Sold_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
			c.colname = "Qty_Sold_NR"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	
	
	''' <summary>
	''' Unconditional. It uses the "Decimal" type name like the other Qty_Sold_NR setters.
	''' </summary>
	Sub SetWhere_Qty_Sold_NR_IsNull()
		m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Qty_Sold_NR_IsNotNull()
		m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	'Sale_DT
	Sub SetWhere_Sale_DT_Equals(Value As String)
		' Text that IsDate rejects adds nothing. Accepted text is converted to a DateTime using
		' VB's string-to-date conversion, which follows the current culture.
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsDate(value) Then
				' The full parsed DateTime is passed through AddCriteria. Unlike
				' SetWhere_Sale_DT_DateTrunc, this setter sets no TruncDate flag.
				m_DataQuery.AddCriteria("Sale_DT", CType(value, System.DateTime), "DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub


	''' <summary>
	''' Forwards to the three-argument overload with TruncDateField set to True.
	''' </summary>
	Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Sale_DT_Range(StartValue, EndValue, True)
	End Sub

	Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' A start value is required. With a blank StartValue nothing is added, even when EndValue
		' is a valid date.
		If StartValue<> Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' When both strings parse, a Between criterion is filled in on a criterion from
			' m_DataQuery.NewQueryCriteria; AddCriteria is not called. Example: ("1/1", "1/31")
			' stores both dates and the Between operator.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				c.colname = "Sale_DT"
				c.value = CType(StartValue, System.DateTime)
				c.Endvalue = CType(EndValue, System.DateTime)
				c.op = DataqueryOps.Between
				c.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				c.colname = "Sale_DT"
				c.value = CType(StartValue, DateTime)
				c.op = DataqueryOps._Equals
				c.TruncDate = TruncDateField
				c.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Fills in the same fields as the single-date branch of SetWhere_Sale_DT_Range with
	''' TruncDateField True. Calling SetWhere_Sale_DT_Range(x, "") therefore gives the same
	''' criterion as this method.
	''' </summary>
	Sub SetWhere_Sale_DT_DateTrunc(Value As String)
		If value<> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If IsDate(value) Then
				Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				c.colname = "Sale_DT"
				c.value = CType(value, DateTime)
				c.op = DataqueryOps._Equals
				c.TruncDate = True
				c.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' The parameter is a Date, not a string, so there is no IsDate check. A Nothing argument
	''' arrives as Date.MinValue and is still added.
	''' </summary>
	Sub SetWhere_Sale_DT_GreaterThan(Value As Date)
		m_DataQuery.AddCriteria("Sale_DT", Value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Like GreaterThan, this setter takes a Date directly and always calls AddCriteria.
	''' </summary>
	Sub SetWhere_Sale_DT_LessThan(Value As Date)
		m_DataQuery.AddCriteria("Sale_DT", Value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Unconditional. It uses the "DateTime" type name, matching the other Sale_DT setters.
	''' </summary>
	Sub SetWhere_Sale_DT_IsNull()
		m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Sub SetWhere_Sale_DT_IsNotNull()
		m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

End Class
