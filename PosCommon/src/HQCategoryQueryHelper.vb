Imports GalriVik
''' <summary>
''' Filter builder for category records. Each setter adds at most one criteria to the inherited
''' query and leaves any earlier ones in place. Blank text input is skipped rather than matched.
''' </summary>
Public Class HQCategoryQueryHelper
	Inherits GalriVik.BaseQueryHelper


	Public Sub SetWhere_Category_ID_Equals(value As String)
		' Zero means "no filter": "0" or "0.00" pass IsNumeric but fail CDbl(value) <> 0, so
		' nothing is added. A numeric string beyond the Decimal range, such as "1E30", passes
		' IsNumeric and CDbl, but CDec throws OverflowException.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Category_ID_GreaterThan(value As String)
		' Unlike _Equals, zero is accepted here, so "0" adds Category_ID greater than 0. The value
		' goes through as the original text, without CDec.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Category_ID", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	''' <summary>
	''' values must not be Nothing, because .Count is read first. An empty list adds nothing. The
	''' items are not checked as numbers, unlike the single-value setters.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			' The criteria is built field by field on the object NewQueryCriteria returns, instead
			' of through AddCriteria.
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Category_ID"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no input and adds the check on every call.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Name_TX_Equals(value As String)
		' The blank check trims, but the value passed on is untrimmed, so " abc " is matched with
		' its spaces.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Name_TX_Contains(value As String)
		' Contains, StartsWith, EndsWith and EqualsNoCase pass True as the fifth argument. Plain
		' _Equals omits it.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
		' Same operator as _Equals. The only difference is the trailing True.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Dispatches on QueryOption: "C" contains, "E" or empty exact, "SW" starts with, "EW" ends
	''' with, "ENC" exact ignoring case. Any other code, including lowercase "c" or "e", adds no
	''' criteria and raises no error.
	''' </summary>
	Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	''' <summary>
	''' values must not be Nothing. An empty list adds no criteria.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Name_TX"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Dept_ID_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing, and values beyond the
		' Decimal range make CDec throw.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
		' Zero is accepted here, and the text is passed without conversion.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	''' <summary>
	''' values must not be Nothing. An empty list adds no criteria.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Dept_ID"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Dept_Name_TX_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed, so surrounding spaces become
		' part of the match.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Dept_Name_TX_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Dept_Name_TX_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Dept_Name_TX_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(value As String)
		' Same as _Equals except for the trailing True.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Dept_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Dept_Name_TX"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Dept_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Dept_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Ref_Item_CD_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed, so surrounding spaces become
		' part of the match.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Ref_Item_CD_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Ref_Item_CD_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Ref_Item_CD_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(value As String)
		' Same as _Equals except for the trailing True.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Ref_Item_CD"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Item_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Ref_Custom_ID_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing, and values beyond the
		' Decimal range make CDec throw.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Ref_Custom_ID_GreaterThan(value As String)
		' Zero is accepted here, and the text is passed without conversion.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	''' <summary>
	''' values must not be Nothing. An empty list adds no criteria.
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Ref_Custom_ID"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ref_Custom_ID_IsNull()
		m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Fract_YN_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed. No check limits it to Y or N.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Fract_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Fract_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Fract_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Fract_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. Partial matching is offered on this flag column
	''' like on any text column; the value is not limited to Y or N here.
	''' </summary>
	Public Sub SetWhere_Fract_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Fract_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Fract_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Fract_YN_IsNull()
		m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Fract_YN_IsNotNull()
		m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Tax_YN_Equals(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Tax_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Tax_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Tax_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Tax_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Tax_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Tax_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Tax_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Tax_YN_IsNull()
		m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Tax_YN_IsNotNull()
		m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Prompt_For_Price_YN_Equals(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Prompt_For_Price_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Price_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Prompt_For_Price_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Prompt_For_Price_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_POS_Discountable_YN_Equals(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "POS_Discountable_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_IsNull()
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Variable_Weight_YN_Equals(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Variable_Weight_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_IsNull()
		m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
		m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Food_Stamps_YN_Equals(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Food_Stamps_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_IsNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Rain_Check_YN_Equals(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Rain_Check_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Rain_Check_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Rain_Check_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Rain_Check_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Rain_Check_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Rain_Check_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Rain_Check_YN_IsNull()
		m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Rain_Check_YN_IsNotNull()
		m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_SubCategoryOverride_YN_Equals(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_SubCategoryOverride_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_SubCategoryOverride_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_SubCategoryOverride_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_SubCategoryOverride_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_SubCategoryOverride_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_SubCategoryOverride_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "SubCategoryOverride_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_SubCategoryOverride_YN_IsNull()
		m_DataQuery.AddCriteria("SubCategoryOverride_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_SubCategoryOverride_YN_IsNotNull()
		m_DataQuery.AddCriteria("SubCategoryOverride_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Creat_DT_Equals(value As String)
		' No truncation flag is set, unlike SetWhere_Creat_DT_DateTrunc, which sets TruncDate True
		' on the same Equals comparison.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		' Defaults TruncDateField to True, so callers of this overload always get truncated dates.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Adds a Range only when both ends parse as dates. If EndValue is blank, Nothing or
	''' unparsable, it falls back to matching StartValue alone. A blank StartValue adds nothing even
	''' when EndValue is a valid date, so an "up to" range with no start cannot be built here.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
			' IsDate(Nothing) returns False, so a missing EndValue takes the ElseIf branch instead
			' of throwing.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
				DC.colname = "Creat_DT"
				' CDate parses with the current culture, so the same text can give a different day
				' and month order on another machine. IsDate follows the same rules, so a string
				' accepted above always converts here.
				DC.value = CDate(StartValue)
				DC.Endvalue = CDate(EndValue)
				DC.op = dataqueryops.Between
				' TruncDateField is passed through unchanged. The two-argument overload always
				' sends True.
				DC.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
				DC.colname = "Creat_DT"
				DC.value = CDate(StartValue)
				DC.op = dataqueryops._Equals
				DC.TruncDate = TruncDateField
				DC.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Unlike the Range fallback, truncation is always on here whatever the caller wants.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
			Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
			DC.colname = "Creat_DT"
			DC.value = CDate(value)
			DC.op = dataqueryops._Equals
			DC.TruncDate = True
			DC.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Takes a Date, not a String, so there is no blank or parse check. An unset Date argument is
	''' Date.MinValue and is still added.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", dataqueryops.GreaterThan)
	End Sub
	''' <summary>
	''' Same as GreaterThan: no guard, and every call adds a criteria.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", dataqueryops.LessThan)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Creat_BY_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed, so surrounding spaces become
		' part of the match.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Creat_BY"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Mod_DT_Equals(value As String)
		' No truncation flag is set. Use SetWhere_Mod_DT_DateTrunc to compare by date only.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		' Defaults TruncDateField to True.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Same rules as SetWhere_Creat_DT_Range: both ends must be dates for a Range, otherwise
	''' StartValue alone, and a blank StartValue adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
				DC.colname = "Mod_DT"
				DC.value = CDate(StartValue)
				DC.Endvalue = CDate(EndValue)
				DC.op = dataqueryops.Between
				DC.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
				DC.colname = "Mod_DT"
				DC.value = CDate(StartValue)
				DC.op = dataqueryops._Equals
				DC.TruncDate = TruncDateField
				DC.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Truncation is always on here, unlike the Range fallback.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
			Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
			DC.colname = "Mod_DT"
			DC.value = CDate(value)
			DC.op = dataqueryops._Equals
			DC.TruncDate = True
			DC.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' No guard: an unset Date is Date.MinValue and is still added.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", dataqueryops.GreaterThan)
	End Sub
	''' <summary>
	''' No guard: an unset Date is Date.MinValue and is still added.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", dataqueryops.LessThan)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Mod_BY_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed, so surrounding spaces become
		' part of the match.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Mod_BY"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Activ_YN_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed. No check limits it to Y or N.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Activ_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Account_Set_ID_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing, and values beyond the
		' Decimal range make CDec throw.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Account_Set_ID_GreaterThan(value As String)
		' Zero is accepted here, and the text is passed without conversion.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	''' <summary>
	''' values must not be Nothing. An empty list adds no criteria.
	''' </summary>
	Public Sub SetWhere_Account_Set_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Account_Set_ID"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Account_Set_ID_IsNull()
		m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Account_Set_ID_IsNotNull()
		m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Product_Group_TX_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed, so surrounding spaces become
		' part of the match.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Product_Group_TX_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Product_Group_TX_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Product_Group_TX_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Product_Group_TX_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Product_Group_TX", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Product_Group_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Product_Group_TX"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Product_Group_TX_IsNull()
		m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Product_Group_TX_IsNotNull()
		m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID1_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals, so Default_Tax_ID1 cannot be filtered for
		' 0 through this method.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Default_Tax_ID1", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID1_GreaterThan(value As String)
		' Zero is accepted here, and the text is passed without conversion.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Default_Tax_ID1", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	''' <summary>
	''' values must not be Nothing. An empty list adds no criteria.
	''' </summary>
	Public Sub SetWhere_Default_Tax_ID1_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Default_Tax_ID1"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Default_Tax_ID1_IsNull()
		m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID1_IsNotNull()
		m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID2_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Default_Tax_ID2", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID2_GreaterThan(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Default_Tax_ID2", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID2_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Default_Tax_ID2"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Default_Tax_ID2_IsNull()
		m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID2_IsNotNull()
		m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID3_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Default_Tax_ID3", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID3_GreaterThan(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Default_Tax_ID3", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID3_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Default_Tax_ID3"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Default_Tax_ID3_IsNull()
		m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID3_IsNotNull()
		m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID4_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Default_Tax_ID4", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID4_GreaterThan(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Default_Tax_ID4", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID4_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Default_Tax_ID4"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Default_Tax_ID4_IsNull()
		m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID4_IsNotNull()
		m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID5_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Default_Tax_ID5", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID5_GreaterThan(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Default_Tax_ID5", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID5_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Default_Tax_ID5"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Default_Tax_ID5_IsNull()
		m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID5_IsNotNull()
		m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID6_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Default_Tax_ID6", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID6_GreaterThan(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Default_Tax_ID6", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_Default_Tax_ID6_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Default_Tax_ID6"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Default_Tax_ID6_IsNull()
		m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_Default_Tax_ID6_IsNotNull()
		m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_Exclude_From_Report_YN_Equals(value As String)
		' The blank check trims, but the value is passed untrimmed. No check limits it to Y or N.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_Contains(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops.Contains, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops.StartsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops.EndsWith, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops._Equals, True)	'If value is Nothing then this criteria should be skipped.
	End Sub
	''' <summary>
	''' Same QueryOption codes as SetWhere_Name_TX. An unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops.Contains, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops._Equals)			   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops.StartsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops.EndsWith, True)	   'If value is Nothing then this criteria should be skipped.
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", dataqueryops._Equals, True)		   'If value is Nothing then this criteria should be skipped.
			End If
		End If
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "Exclude_From_Report_YN"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
		m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
		m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_StoreLiveCloud_Category_ID_Equals(value As String)
		' Same zero rule as SetWhere_Category_ID_Equals: "0" adds nothing, and values beyond the
		' Decimal range make CDec throw.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", CDec(value), "Decimal", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub

	Public Sub SetWhere_StoreLiveCloud_Category_ID_GreaterThan(value As String)
		' Zero is accepted here, and the text is passed without conversion.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", value, "Decimal", dataqueryops.GreaterThan)	'If value is Nothing then this criteria should be skipped.
	End Sub

	''' <summary>
	''' values must not be Nothing. An empty list adds no criteria.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim DC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			DC.colname = "StoreLiveCloud_Category_ID"
			DC.op = dataqueryops.InQuery
			DC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_StoreLiveCloud_Category_ID_IsNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", String.Empty, "Decimal", dataqueryops.IsNull)
	End Sub

	Public Sub SetWhere_StoreLiveCloud_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", String.Empty, "Decimal", dataqueryops.IsNotNull)
	End Sub

	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(value As String)
		' No truncation flag is set. Use the _DateTrunc setter to compare by date only.
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", dataqueryops._Equals) 'If value is Nothing then this criteria should be skipped.
	End Sub
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String)
		' Defaults TruncDateField to True.
		SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Same rules as SetWhere_Creat_DT_Range: both ends must be dates for a Range, otherwise
	''' StartValue alone, and a blank StartValue adds nothing.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
				DC.colname = "StoreLiveCloud_LastLocalUpdate_DT"
				DC.value = CDate(StartValue)
				DC.Endvalue = CDate(EndValue)
				DC.op = dataqueryops.Between
				DC.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
				DC.colname = "StoreLiveCloud_LastLocalUpdate_DT"
				DC.value = CDate(StartValue)
				DC.op = dataqueryops._Equals
				DC.TruncDate = TruncDateField
				DC.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Truncation is always on here, unlike the Range fallback.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
			Dim DC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria			'If value is Nothing then this criteria should be skipped.
			DC.colname = "StoreLiveCloud_LastLocalUpdate_DT"
			DC.value = CDate(value)
			DC.op = dataqueryops._Equals
			DC.TruncDate = True
			DC.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' No guard: an unset Date is Date.MinValue and is still added.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", dataqueryops.GreaterThan)
	End Sub
	''' <summary>
	''' No guard: an unset Date is Date.MinValue and is still added.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", dataqueryops.LessThan)
	End Sub
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", dataqueryops.IsNull)
	End Sub
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", dataqueryops.IsNotNull)
	End Sub

End Class
