' Adds filter conditions on item locator columns to the shared m_DataQuery, with one setter for
' each pairing of column and comparison. The numeric columns (Ref_Web_Template_ID, Ship_Length_NR,
' Ship_Width_NR, Ship_Height_NR, Web_Variant_Item_ID) are tagged "Decimal", and the text columns
' are tagged "String". Each guarded setter checks its input first and, if the input passes, makes
' a single AddCriteria call, so a caller narrows the query by calling several setters in turn.
' Input that is Nothing, blank or not numeric adds no condition, so an empty search field leaves
' the query unchanged. The IN_List setters work differently: they fill in a DataQueryCriteria
' object taken from DataQuery.NewQueryCriteria.
Imports GalriVik

Partial Public Class V_ItemLocatorQueryHelper
	Inherits GalriVik.BaseQueryHelper

	''' <summary>
	''' The checks run in order: not Nothing, not blank after Trim, IsNumeric, then nonzero. AndAlso
	''' short-circuits, so Trim never sees Nothing and CDbl never sees non-numeric text. For
	''' example, "42" adds Ref_Web_Template_ID = 42D, while "0", "0.0", "abc" and "   " add nothing,
	''' so this setter cannot filter for zero.
	''' </summary>
	Public Sub SetWhere_Ref_Web_Template_ID_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			' CDec turns the value into a Decimal, whereas the GreaterThan setter passes the
			' string itself.
			m_DataQuery.AddCriteria("Ref_Web_Template_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' There is no nonzero test here, unlike the Equals setter. "0" passes and adds
	''' Ref_Web_Template_ID &gt; 0, and "-3" adds &gt; -3.
	''' </summary>
	Public Sub SetWhere_Ref_Web_Template_ID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			' The raw string goes to AddCriteria without CDec, so "5.50" stays the text "5.50"
			' rather than becoming 5.5D.
			m_DataQuery.AddCriteria("Ref_Web_Template_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Builds a criterion for the column with the InQuery operator and the caller's list as its
	''' static values. An empty list is skipped by the Count test.
	''' </summary>
	Public Sub SetWhere_Ref_Web_Template_ID_IN_List(values as List(Of String))
		If values.Count > 0 Then
			' The criterion comes from the NewQueryCriteria factory rather than from AddCriteria,
			' so its column, operator and values are set one field at a time below.
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Ref_Web_Template_ID"
			dqc.op = DataqueryOps.InQuery
			' The values stay strings and get no numeric check, even though the single-value
			' setters tag this column "Decimal".
			dqc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no input and has no guard, so every call reaches AddCriteria, with String.Empty passed
	''' as the value.
	''' </summary>
	Public Sub SetWhere_Ref_Web_Template_ID_IsNull()
		m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Takes the same arguments as the IsNull setter apart from the operator.
	''' </summary>
	Public Sub SetWhere_Ref_Web_Template_ID_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Uses the same checks as the Ref_Web_Template_ID Equals setter: "120.5" adds Ship_Length_NR =
	''' 120.5D, and "0" adds nothing.
	''' </summary>
	Public Sub SetWhere_Ship_Length_NR_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Ship_Length_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Zero is accepted here, so "0" adds Ship_Length_NR &gt; 0, with the value still a string.
	''' </summary>
	Public Sub SetWhere_Ship_Length_NR_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ship_Length_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' The list is used only when it holds at least one entry. Its strings are not checked for
	''' being numeric.
	''' </summary>
	Public Sub SetWhere_Ship_Length_NR_IN_List(values as List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Ship_Length_NR"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Has no guard, so each call adds a null test on Ship_Length_NR.
	''' </summary>
	Public Sub SetWhere_Ship_Length_NR_IsNull()
		m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Ship_Length_NR_IsNotNull()
		m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' A negative value such as "-2" passes both IsNumeric and the nonzero test, so it is added as
	''' -2D.
	''' </summary>
	Public Sub SetWhere_Ship_Width_NR_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Ship_Width_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' "-2" is also accepted here and passed as the text "-2" with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Ship_Width_NR_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ship_Width_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Ship_Width_NR_IN_List(values as List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Ship_Width_NR"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ship_Width_NR_IsNull()
		m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Ship_Width_NR_IsNotNull()
		m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' IsNumeric is checked before CDbl, so text such as "tall" is rejected before any conversion
	''' is attempted.
	''' </summary>
	Public Sub SetWhere_Ship_Height_NR_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Ship_Height_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Accepts any numeric string, including zero, and passes it unconverted.
	''' </summary>
	Public Sub SetWhere_Ship_Height_NR_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ship_Height_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing, so an unfiltered IN criterion is never built.
	''' </summary>
	Public Sub SetWhere_Ship_Height_NR_IN_List(values as List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Ship_Height_NR"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ship_Height_NR_IsNull()
		m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Ship_Height_NR_IsNotNull()
		m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Text setters reject only Nothing and whitespace-only input. The value is passed untrimmed,
	''' so " Sale " keeps its spaces. This variant calls AddCriteria without the trailing True
	''' argument.
	''' </summary>
	Public Sub SetWhere_SEO_Title_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria;
	''' only Equals leaves it out.
	''' </summary>
	Public Sub SetWhere_SEO_Title_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Uses the same guard as the other text setters, with the Startswith operator.
	''' </summary>
	Public Sub SetWhere_SEO_Title_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_SEO_Title_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Identical to SEO_Title_TX_Equals except for the trailing True, which is the only difference
	''' between the two calls.
	''' </summary>
	Public Sub SetWhere_SEO_Title_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Maps an option code to one of the five single-operator setters above: "C" to Contains, "E"
	''' or empty to Equals, "SW" to StartsWith, "EW" to EndsWith, and "ENC" to Equals with True. Any
	''' other code, such as "X", adds nothing. The value guard runs first, so a blank value adds
	''' nothing whatever the code.
	''' </summary>
	Public Sub SetWhere_SEO_Title_TX(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds its criterion the same way as the numeric IN setters. The strings go in unchanged,
	''' without the blank check that the single-value setters apply.
	''' </summary>
	Public Sub SetWhere_SEO_Title_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "SEO_Title_TX"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Has no guard and no value to check, so each call adds the criterion.
	''' </summary>
	Public Sub SetWhere_SEO_Title_TX_IsNull()
		m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_SEO_Title_TX_IsNotNull()
		m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Applies the same text checks as the SEO_Title_TX setters; a whitespace-only value adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_SEO_Desc_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_SEO_Desc_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_SEO_Desc_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_SEO_Desc_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Differs from SEO_Desc_TX_Equals only by the True argument.
	''' </summary>
	Public Sub SetWhere_SEO_Desc_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Uses the same codes and branch order as SEO_Title_TX. For example, ("free", "SW") adds
	''' SEO_Desc_TX Startswith "free" with True, and ("free", "ENC") falls through to the last
	''' branch.
	''' </summary>
	Public Sub SetWhere_SEO_Desc_TX(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing; a non-empty one has its strings used as they are.
	''' </summary>
	Public Sub SetWhere_SEO_Desc_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "SEO_Desc_TX"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_SEO_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_SEO_Desc_TX_IsNotNull()
		m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' The value is checked only for Nothing and blankness; it is not trimmed or changed before
	''' use.
	''' </summary>
	Public Sub SetWhere_Web_Desc_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Web_Desc_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Web_Desc_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Web_Desc_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Web_Desc_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The value is checked before the option, so ("", "C") adds nothing even though "C" is a known
	''' code.
	''' </summary>
	Public Sub SetWhere_Web_Desc_TX(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Web_Desc_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Web_Desc_TX"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Web_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Web_Desc_TX_IsNotNull()
		m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' A small nonzero value such as "0.0001" passes the CDbl test and is added as 0.0001D. Only
	''' values equal to zero are dropped.
	''' </summary>
	Public Sub SetWhere_Web_Variant_Item_ID_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Web_Variant_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals setter, the value here is not run through CDec.
	''' </summary>
	Public Sub SetWhere_Web_Variant_Item_ID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Web_Variant_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Uses the same InQuery construction as the other IN_List setters, with no numeric screening
	''' of the entries.
	''' </summary>
	Public Sub SetWhere_Web_Variant_Item_ID_IN_List(values as List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Web_Variant_Item_ID"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Web_Variant_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Web_Variant_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Follows the same pattern as every other String-tagged column: a blank value is skipped and
	''' anything else is passed as given.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Label_Format_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Label_Format_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Label_Format_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Label_Format_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The branches are tested top to bottom and the first match wins. Each of the five reachable
	''' outcomes is a single AddCriteria call, and an unknown code falls through with no call.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds an InQuery criterion only when the list is non-empty.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Label_Format_TX"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Label_Format_TX_IsNull()
		m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Label_Format_TX_IsNotNull()
		m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Label_Format2_TX gets the same set of text setters as Label_Format_TX, differing only in the
	''' column name.
	''' </summary>
	Public Sub SetWhere_Label_Format2_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Label_Format2_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Label_Format2_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Label_Format2_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' ("A4", "EW") adds Label_Format2_TX Endswith "A4" with True, and ("A4", "") adds a plain
	''' Equals without it.
	''' </summary>
	Public Sub SetWhere_Label_Format2_TX(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Label_Format2_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Label_Format2_TX"
			dqc.op = DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Has no input and no guard, so each call reaches AddCriteria.
	''' </summary>
	Public Sub SetWhere_Label_Format2_TX_IsNull()
		m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Label_Format2_TX_IsNotNull()
		m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Uses the same text checks: Nothing or whitespace-only input adds nothing, and other input is
	''' passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Passes True, as the other pattern operators do.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Product_Group_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Product_Group_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Same as Product_Group_TX_Equals apart from the True flag passed to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

End Class
