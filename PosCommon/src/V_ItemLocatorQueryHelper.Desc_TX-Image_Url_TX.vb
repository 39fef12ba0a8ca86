' Builds filter criteria for the V_ItemLocator query by appending entries to m_DataQuery through
' AddCriteria, each tagged with a column name, a type name ("String" or "Decimal") and a
' DataqueryOps operator. Text columns get exact, contains, starts-with, ends-with and
' flagged-exact setters, plus a dispatcher driven by a short code. Numeric ID columns get equals
' and greater-than setters that first check that the input is numeric. The value setters add
' nothing when their input is Nothing, empty or only whitespace, so callers can pass raw form
' fields and call any mix of setters in any order.
Option Strict Off

Imports GalriVik

''' <summary>
'''  V_ItemLocator_Query_Helper helper class for setting query criteria
''' </summary>
Partial Public Class V_ItemLocatorQueryHelper
	Inherits BaseQueryHelper

	''' <summary>
	''' Whitespace-only input such as "   " is skipped because the test trims first, but a value
	''' that passes is sent untrimmed, so " abc" keeps its leading space. The trailing True marks
	''' this as the flagged text form, which every contains, starts-with and ends-with setter here
	''' also uses.
	''' </summary>
	Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' The only difference from a plain exact match is the trailing True argument. Both use
	''' DataqueryOps._Equals.
	''' </summary>
	Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Maps a code to one operator: "C" is contains, "E" or "" is exact without the flag, "SW" is
	''' starts-with, "EW" is ends-with, and "ENC" is exact with the flag set. Any other code, for
	''' example "X", leaves the query unchanged with no error. VB string comparison treats Nothing
	''' as equal to String.Empty, so a Nothing code lands on the plain exact branch.
	''' </summary>
	Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
	''' Unlike the AddCriteria setters, this one asks MyBase.DataQuery for a new DataQueryCriteria
	''' and sets colname, op and StaticInValues on it. An empty list adds nothing. The list must not
	''' be Nothing, because Count is read without a check.
	''' </summary>
	Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Desc_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' IsNull needs no operand, so String.Empty only fills AddCriteria's value parameter. There is
	''' no input to validate, so this setter adds the criterion on every call.
	''' </summary>
	Public Sub SetWhere_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Desc_TX_IsNotNull()
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Accepts only text that IsNumeric passes and whose value is nonzero. "12" adds Dept_ID = 12,
	''' while "0", "0.00", "abc" or "" add nothing, so a zero ID can never be matched through this
	''' setter.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
			' The guard tests with CDbl, but the stored value is converted with CDec to match the
			' "Decimal" tag, so "12.50" is sent as a Decimal rather than as text.
			m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Zero passes here, unlike in the equals setter, so "0" adds Dept_ID &gt; 0. The value goes to
	''' AddCriteria as the original string, not through CDec.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
			m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List entries are neither parsed nor checked with IsNumeric, so an entry such as "abc"
	''' reaches StaticInValues unchanged even though Dept_ID is tagged "Decimal" in the other
	''' setters.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Dept_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Keeps the "Decimal" tag used by the column's other setters. The empty value is only a
	''' placeholder in the operand slot.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same rule as Dept_ID: "7" adds Category_ID = 7, and "0" or non-numeric text is ignored.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
			m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Accepts "0", giving Category_ID &gt; 0, a value the equals setter would reject.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
			m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list is ignored, and the entries pass through as strings without a numeric check.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Category_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only nonzero numeric text is accepted. "3.0" passes because CDbl gives 3, which is not 0,
	''' and it is then stored through CDec.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
			m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Whitespace-only text fails the trim test before IsNumeric is reached, so "  " adds nothing.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
			m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Sets only colname, op and StaticInValues. No type tag such as "Decimal" is attached, unlike
	''' the AddCriteria setters for this column.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Sub_Category_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Always adds the test. The value and tag are fixed and no argument can make it skip.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' A plain exact match without the trailing flag. SetWhere_Style_TX_EqualsNoCase sends the same
	''' operator with the flag set.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Any non-blank text is accepted. For example, "ab" adds a flagged Contains on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Uses the same code table as SetWhere_Desc_TX. With value "red" and code "SW" it adds a
	''' flagged StartsWith on Style_TX, and with code "Z" it adds nothing.
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
	''' A list with a single entry still produces an IN criterion, not an equals criterion. An empty
	''' list adds nothing.
	''' </summary>
	Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Style_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Style_TX_IsNotNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Size_TX is tagged "String" and gets no IsNumeric check, so "10.0" is passed exactly as typed
	''' rather than converted like the Decimal columns.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' For value "M" and code "", the empty code takes the "E" branch and adds an exact match
	''' without the flag. A blank value skips the whole dispatch regardless of the code.
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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

	''' <summary>
	''' Shares the empty-list rule of the other IN setters. The list is assigned to StaticInValues
	''' as given.
	''' </summary>
	Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Size_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Size_TX_IsNotNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Ref_Unit_CD is handled as numeric, with the Decimal tag, the IsNumeric check and the nonzero
	''' rule, so "A1" or "0" adds nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
			m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Negative text such as "-5" passes IsNumeric and is added as Ref_Unit_CD &gt; -5. Only blank
	''' or non-numeric text is dropped.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
			m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Ref_Unit_CD"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' The "Decimal" tag matches this column's equals and greater-than setters.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only zero is excluded, not negatives, so "-4" adds Color_ID = -4.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
			m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' No nonzero rule here, so "0" adds Color_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
			m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Color_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Color_ID_IsNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Color_ID_IsNotNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Nothing and "" fail the first two tests, and AndAlso short-circuits, so IsNumeric, CDbl and
	''' CDec never see them.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
			m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' The string value is sent as is. For example, "15" adds Mfg_ID &gt; 15 with the "Decimal"
	''' tag.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
			m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Mfg_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Mfg_ID_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on the value as given. It is not trimmed, so "abc " is sent with its trailing
	''' space.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' An unmatched code returns silently, so the caller cannot tell from this method whether a
	''' criterion was added.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Accepts any strings, including blank ones. Only the list's own Count is checked.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Vendor_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds the null test unconditionally, with String.Empty as the unused operand.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Ref_Item_CD is treated as text, unlike Ref_Unit_CD: there is no IsNumeric check and the tag
	''' is "String", so "007" is sent as "007", not as 7.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same code table as the other dispatchers. Code "C" with value "12" adds a flagged Contains
	''' on Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
	''' Entries are passed as strings, which suits the column's "String" tag in the other setters.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Ref_Item_CD"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub


	Public Sub SetWhere_Ref_Item_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match without the flag. Blank input is ignored.
	''' </summary>
	Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' A flagged Contains. For example, "png" adds a Contains criterion on Image_Url_TX for the
	''' untrimmed value.
	''' </summary>
	Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Same flagged-exact form as the other EqualsNoCase setters. "logo.png" passes as is, while "
	''' " is ignored.
	''' </summary>
	Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

End Class
