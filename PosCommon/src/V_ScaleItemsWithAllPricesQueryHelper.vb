' Turns caller-supplied filter values into WHERE criteria for a view of scale items with their
' prices, one column and operator per method. Text and ID setters skip Nothing or blank input, so
' a search form can pass every field and only filled ones narrow the result; ID Equals setters
' also skip non-numeric text and zero. Most methods hand column, value, type name and operator to
' m_DataQuery.AddCriteria, while the IN-list and store methods configure objects returned by
' DataQuery.NewQueryCriteria in place. Every method works on that one shared query object, so
' filters from several calls sit side by side on it.
Imports GalriVik


Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
	Inherits GalriVik.BaseQueryHelper
	''' <summary>
	''' Adds a store filter that also admits shared rows stored under Store_ID 0; a Store_ID of zero
	''' or less adds nothing, so passing 0 or -1 leaves the query without this filter.
	''' </summary>
	Public Sub SetWhere_Store_ID_AND_AllStores(Store_ID As Integer)
		If (Store_ID > 0) Then

			' subquery for narrowing the results to only deal with an item when it is not
			' part of a price and a store has a record for that price
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			' First alternative: rows for the requested store, so Store_ID 5 matches rows whose
			' Store_ID is 5. It opens a parenthesis and carries the _Or condition, as c1 does.
			c0.colname = "Store_ID"
			c0.op = GalriVik.DataqueryOps._Equals
			c0.value = Store_ID
			c0.StartParen = True
			c0.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

			' Second alternative: shared rows stored under Store_ID 0. c0's StartParen, c1's
			' StartParen and the literal parenthesis written into this column name open three
			' parentheses. c2, c3 and c5 close them with one EndParen each, so changing any one of
			' these flags without its partner unbalances the generated query.
			Dim c1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c1.colname = "(Store_ID" ' needs an open paren added with operator is equal or does not exist
			c1.op = GalriVik.DataqueryOps._Equals
			c1.value = 0 'With -1 or any store will exist!
			c1.StartParen = True
			c1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

			' Tests that Store_ID is present and carries the _And condition. Its EndParen closes
			' the first of the three parentheses opened above.
			Dim c2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c2.colname = "Store_ID"
			c2.op = GalriVik.DataqueryOps.IsNotNull
			c2.EndParen = True  ' needs a close paren added with isequal
			c2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And

			' Keeps only rows whose Price_ID is not returned by the named subquery over Price. c4
			' and c8 below go into this criterion's NameSubQueryCriteria, so they narrow the Price
			' rows the subquery returns, not the rows of the outer view.
			Dim c3 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c3.colname = "Price_ID"
			c3.op = GalriVik.DataqueryOps.NotInQuery
			c3.NamedSubQuery = "Select Price_ID from Price"
			c3.EndParen = True  ' needs a close paren added with does not exist
			' Built with New, not NewQueryCriteria, because it belongs to the subquery only. It
			' limits the Price rows to the store passed in, for example 5, so only that store's
			' prices can exclude an item.
			Dim c4 As New GalriVik.DataQueryCriteria
			c4.colname = "Store_ID"
			c4.op = GalriVik.DataqueryOps._Equals
			c4.value = Store_ID
			c3.NameSubQueryCriteria.Add(c4)

			' Further limits the subquery to Price rows whose Activ_YN is the text Y. Price rows
			' for the store with any other Activ_YN value do not exclude an item.
			Dim c8 As New GalriVik.DataQueryCriteria
			c8.colname = "Activ_YN"
			c8.op = GalriVik.DataqueryOps._Equals
			c8.value = "Y"
			c3.NameSubQueryCriteria.Add(c8)

			' Compares the literal 1 with 1, which every row passes. Its only effect is to add the
			' third closing parenthesis and an _And condition at the end of the group.
			Dim c5 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c5.colname = "1"
			c5.op = GalriVik.DataqueryOps._Equals
			c5.value = 1
			c5.EndParen = True  ' needs a close paren added with does not exist
			c5.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
		End If
	End Sub
	''' <summary>
	''' Skips Nothing, blank, non-numeric and zero input. For example, "0" and "0.0" add no filter,
	''' while "12" becomes Decimal 12 before it is passed on. AndAlso stops at the first failed
	''' check, so Trim and the two conversions never run on Nothing or on "abc".
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso _
		 CType(value, Double) <> 0 Then
			m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Unlike the Equals setter, this passes the original string rather than a Decimal and does not
	''' reject zero. So "0" adds a GreaterThan test against 0; only Nothing, blank and non-numeric
	''' text are skipped.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' values must not be Nothing, because Count is read without a check. An empty list adds
	''' nothing; otherwise the string entries are placed on an InQuery criterion for Item_ID.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Item_ID"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Takes no input and has no guard, so every call passes Item_ID with the IsNull operator to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Only Nothing and whitespace-only text are rejected. The value itself is passed untrimmed, so
	''' " Scale" is compared with its leading space.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' The Contains, StartsWith, EndsWith and EqualsNoCase setters all pass the trailing True
	''' argument that plain Equals leaves out. Apart from that, each differs only in the operator it
	''' passes.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Uses the same column, value and operator as SetWhere_Name_TX_Equals; the extra True argument
	''' is the only difference between the two.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
 		End If
	End Sub
	''' <summary>
	''' Picks the operator from an option code: C, E, SW, EW or ENC. An empty code goes to the E
	''' branch because E is tested before ENC. In Visual Basic, Nothing compares equal to an empty
	''' string, so a Nothing code also goes to E. Any other code, such as "X", adds no filter.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
 				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
 			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
 				' E gives the plain exact match without the True argument; the form with True is
 				' reached only through "ENC".
 				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
 			ElseIf QueryOption = "SW" Then
 				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
 			ElseIf QueryOption = "EW" Then
 				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
 			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
 				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
 			End If
		End If
	End Sub
	''' <summary>
	''' Works like the Item_ID list: a Nothing list fails when Count is read, and an empty list adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Name_TX"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Passes "String" as the type name, matching the text setters for Name_TX, while the ID IsNull
	''' setters pass "Decimal".
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The Desc_TX setters repeat the Name_TX group with Desc_TX as the column. The guards, the
	''' untrimmed value and the True argument behave the same way.
	''' </summary>
	Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
 		End If
	End Sub
	''' <summary>
	''' Uses the same dispatch as SetWhere_Name_TX. An empty or Nothing QueryOption gives the plain
	''' exact match, and an unknown code leaves the query unchanged.
	''' </summary>
	Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
 				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
 			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
 				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
 			ElseIf QueryOption = "SW" Then
 				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
 			ElseIf QueryOption = "EW" Then
 				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
 			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
 				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
 			End If
		End If
	End Sub
	''' <summary>
	''' Reads Count before anything else, so a Nothing list throws and an empty list is ignored.
	''' </summary>
	Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Desc_TX"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Desc_TX_IsNotNull()
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Follows the Item_ID rules. "3" becomes Decimal 3, while "0", "", "  " and "x" are all
	''' skipped before any conversion is attempted.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso _
		 CType(value, Double) <> 0 Then
			m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Does not reject zero: "0" is numeric, passes the guard, and is handed over as the string "0"
	''' for a GreaterThan test.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Category_ID"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The value is converted to Double only for the zero test and is then converted again, to
	''' Decimal, for the criterion itself.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso _
		 CType(value, Double) <> 0 Then
			m_DataQuery.AddCriteria("Sub_Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Sub_Category_ID"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The Style_TX setters repeat the Name_TX pattern. Whitespace-only input such as "   " is
	''' rejected because Trim leaves an empty string.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
 		End If
	End Sub
	''' <summary>
	''' Each code picks a single branch and the first match wins. Moving the ENC branch above E
	''' would change which branch handles an empty code.
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
		End If
	End Sub
	''' <summary>
	''' Puts Style_TX on an InQuery criterion only when the list has at least one entry.
	''' </summary>
	Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Style_TX"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Style_TX_IsNotNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The Size_TX setters mirror the Style_TX group with Size_TX as the column.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
 		End If
	End Sub
	''' <summary>
	''' Follows the same code table: C, E or empty, SW, EW, ENC. Any unlisted code adds nothing for
	''' Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
		End If
	End Sub
	Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Size_TX"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Size_TX_IsNotNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Ref_Unit_CD is handled as a number: the guard requires numeric, non-zero text, and the value
	''' is passed as a Decimal with type name "Decimal".
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso _
		 CType(value, Double) <> 0 Then
			m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Passes the string unconverted and allows zero, the same as the other GreaterThan setters.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Ref_Unit_CD"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Color_ID uses the numeric Equals guard: "7" adds Decimal 7, while "0" or "red" adds nothing.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso _
		 CType(value, Double) <> 0 Then
			m_DataQuery.AddCriteria("Color_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Color_ID"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Color_ID_IsNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Color_ID_IsNotNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mfg_ID uses the numeric Equals guard too: blank, non-numeric and zero input leave the query
	''' unchanged.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso _
		 CType(value, Double) <> 0 Then
			m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Mfg_ID"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mfg_ID_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Ref_Item_CD is treated as text, not as a number, so "0" passes the guard and is compared as
	''' the string "0".
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
 		End If
	End Sub
	''' <summary>
	''' Uses the same option codes as the other text columns. A blank value skips the filter
	''' whatever the code is.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
 				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
 			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
 				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
 			ElseIf QueryOption = "SW" Then
 				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
 			ElseIf QueryOption = "EW" Then
 				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
 			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
 				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
 			End If
		End If
	End Sub
	''' <summary>
	''' A Nothing list throws on Count; otherwise a non-empty list becomes an InQuery criterion on
	''' Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim c0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c0.colname = "Ref_Item_CD"
			c0.op = GalriVik.DataqueryOps.InQuery
			c0.StaticInValues = values
		End If
	End Sub


End Class
