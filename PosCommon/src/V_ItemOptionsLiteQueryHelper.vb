' Builds filter conditions on the Item_ID, Options_Category_ID, Name_TX and Option_Value_TX
' columns for the query held by the inherited BaseQueryHelper. Most SetWhere methods check their
' input and, if it passes, add one condition to m_DataQuery through AddCriteria. IN lists instead
' fill a criteria object taken from DataQuery.NewQueryCriteria. Conditions build up across calls
' on the same helper. Scalar text that fails a check is skipped quietly rather than raising an
' error.
Imports GalriVik

Public Class V_ItemOptionsLiteQueryHelper
	Inherits GalriVik.BaseQueryHelper


	''' <summary>
	''' Joins the values into one comma-separated text, e.g. {"3", "7"} gives "3, 7". Values that are
	''' not numeric are skipped, the rest are written in invariant culture, and "NULL" stands in when
	''' none is left. values must not be Nothing, and an empty list adds no condition.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			dqc.colname = "Item_ID"
			dqc.op = GalriVik.DataqueryOps.InQuery
			Dim sQuery As String = String.Empty
			For Each value As String In values
				' Input like {" 3 ", "x", "7"} gives "3, 7": "x" is dropped, and CDec removes the
				' spaces around 3.
				If Not IsNumeric(value) Then Continue For
				' The separator goes before every value but the first, so the text never starts or
				' ends with a comma.
				If sQuery <> String.Empty Then
					sQuery = sQuery & ", "
				End If
				sQuery = sQuery & CDec(value).ToString(Globalization.CultureInfo.InvariantCulture)
			Next
			If sQuery = String.Empty Then sQuery = "NULL"
			' Unlike SetWhere_Item_ID_IN_List, the joined text goes to NamedSubQuery rather than
			' StaticInValues.
			dqc.NamedSubQuery = sQuery
		End If
	End Sub
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

		' Blank text, non-numeric text and any value equal to zero, such as "0" or "0.00", add no
		' condition, so Item_ID 0 cannot be filtered for here.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If

	End Sub
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

		' There is no zero check here, so "0" adds Item_ID > 0. The text is passed to AddCriteria
		' as given, not as a converted Decimal.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If

	End Sub
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		' Because Count is read first, values must not be Nothing. An empty list adds no
		' criterion.
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			dqc.colname = "Item_ID"
			dqc.op = GalriVik.DataqueryOps.InQuery
			' Entries are passed as given, without the numeric check and conversion that
			' SetWhere_Item_ID_IN_List2 applies.
			dqc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Item_ID_IsNull()
		' This method takes no input, so each call adds the condition.
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	Public Sub SetWhere_Options_Category_ID_Equals(ByVal value As String)

		' The same rules as SetWhere_Item_ID_Equals apply: blank, non-numeric or zero values are
		' skipped.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If

	End Sub
	Public Sub SetWhere_Options_Category_ID_GreaterThan(ByVal value As String)

		' As with Item_ID, a zero is accepted and the raw text is passed on.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If

	End Sub
	Public Sub SetWhere_Options_Category_ID_IN_List(ByVal values As List(Of String))
		' Entries are not checked for being numeric, although the column is sent as Decimal
		' elsewhere.
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			dqc.colname = "Options_Category_ID"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Options_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Options_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

		' Only the emptiness test uses the trimmed text. The value itself goes out untrimmed, so "
		' a " is compared with its spaces.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If

	End Sub
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			' Contains, StartsWith, EndsWith and EqualsNoCase pass True as an extra last argument
			' to AddCriteria, while plain Equals does not.
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If

	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If

	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If

	End Sub
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			' This differs from SetWhere_Name_TX_Equals only in passing True as the last argument.
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End Sub
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			' QueryOption picks the operator from "C", "E", "SW", "EW" and "ENC". An empty
			' QueryOption, and Nothing, which VB compares as equal to an empty string, take the
			' "E" branch. Any other code adds no condition.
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
		End If

	End Sub
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			dqc.colname = "Name_TX"
			dqc.op = GalriVik.DataqueryOps.InQuery
			' Entries are neither trimmed nor checked, so blank strings in the list reach the
			' criterion.
			dqc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Name_TX_IsNull()
		' The value argument is empty because only the column and operator are given for this
		' test.
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The Option_Value_TX methods follow the same value checks and AddCriteria arguments as the
	''' matching Name_TX methods.
	''' </summary>
	Public Sub SetWhere_Option_Value_TX_Equals(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps._Equals)
		End If

	End Sub
	Public Sub SetWhere_Option_Value_TX_Contains(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps.Contains, True)
		End If

	End Sub
	Public Sub SetWhere_Option_Value_TX_StartsWith(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps.StartsWith, True)
		End If

	End Sub
	Public Sub SetWhere_Option_Value_TX_EndsWith(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps.EndsWith, True)
		End If

	End Sub
	Public Sub SetWhere_Option_Value_TX_EqualsNoCase(ByVal value As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End Sub
	Public Sub SetWhere_Option_Value_TX(ByVal value As String, ByVal QueryOption As String)

		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
			' The branches follow SetWhere_Name_TX one for one, including the handling of empty,
			' Nothing and unknown QueryOption codes.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Option_Value_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If

	End Sub
	Public Sub SetWhere_Option_Value_TX_IN_List(ByVal values As List(Of String))
		' As with the other IN lists, values must not be Nothing, and an empty list adds nothing.
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			dqc.colname = "Option_Value_TX"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Option_Value_TX_IsNull()
		' Like the other IsNull and IsNotNull methods, this takes no input and adds its condition
		' each time it is called.
		m_DataQuery.AddCriteria("Option_Value_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Option_Value_TX_IsNotNull()
		m_DataQuery.AddCriteria("Option_Value_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
End Class
