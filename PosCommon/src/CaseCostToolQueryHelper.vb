' Turns loosely typed caller input into filter criteria on m_DataQuery, the query object inherited
' from BaseQueryHelper, over item, cost and price columns. Text columns get Equals, Contains,
' StartsWith, EndsWith, EqualsNoCase, a code-driven chooser and IsNull filters. Numeric columns
' get Equals, GreaterThan and IsNull; date columns also get Range and DateTrunc forms. String
' input is checked for Nothing, blank text and, where needed, whether it parses as a number or
' date. A failed check returns without touching m_DataQuery, so empty fields add no filter. Each
' call makes at most one AddCriteria or NewQueryCriteria request, and the class keeps no state of
' its own.
Imports GalriVik

Public Class CaseCostToolQueryHelper
	Inherits BaseQueryHelper
	' Custom Helper Code
	'SetWhere_Item_ID_Equals
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' Equality filter on Item_ID. The checks run in an order that each later step depends on.
		' The Nothing test must come before value.Trim, which would otherwise throw a
		' NullReferenceException. IsNumeric must come before CDbl and CDec, which throw on text
		' such as "abc". Trim is used only for the blank test; the later steps and the stored
		' value see the caller's original string.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		' A value that converts to zero means "no filter" here. "0", "0.00" and "-0" all return at
		' this point, so this method can never add an Item_ID criterion for zero. Input "12"
		' passes on and is stored as the Decimal 12.
		If CDbl(value) = 0 Then Return
		' CDec turns the checked text into a Decimal before it reaches AddCriteria, together with
		' the "Decimal" type tag and the _Equals operator. A number that passes IsNumeric and CDbl
		' but lies outside Decimal's range, such as "1E30", makes CDec throw instead of returning
		' quietly.
		m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Item_ID_GreaterThan
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		' Lower-bound filter on Item_ID. It has the same Nothing, blank and IsNumeric checks as
		' the Equals variant but no zero check. So "0" is accepted and gives a GreaterThan-zero
		' criterion, and negative text such as "-5" passes too.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		' No CDec conversion happens on this path. The caller's original, untrimmed string goes to
		' AddCriteria with the "Decimal" tag, whereas the Equals variant passes an already
		' converted Decimal.
		m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Item_ID_IsNull
	Public Sub SetWhere_Item_ID_IsNull()
		' Takes no input and adds an IsNull criterion on Item_ID on every call. It passes
		' String.Empty as the value, with the same "Decimal" type tag the column's other filters
		' use.
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Name_TX_Equals
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		' Exact-match filter on Name_TX. A Nothing value returns before Trim is called, and a
		' value that trims to nothing, such as "   ", returns as well. Any other text reaches
		' AddCriteria exactly as given, so " Milk " keeps its spaces. No fifth argument is passed,
		' which is what separates this from the EqualsNoCase variant.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Name_TX_Contains
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		' Substring filter on Name_TX. It screens input the same way as the Equals variant. It
		' passes a trailing True to AddCriteria, as the StartsWith, EndsWith and EqualsNoCase
		' filters also do; plain Equals is the only string filter that leaves it out.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Name_TX_StartsWith
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		' Prefix filter on Name_TX. The screening and the True flag match the Contains filter;
		' only the operator changes to Startswith. For input "Choc", one criterion is added with
		' column Name_TX, value "Choc", type "String" and that operator.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Name_TX_EndsWith
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		' Suffix filter on Name_TX. It uses the EndsWith operator with the same True flag as the
		' other partial-match filters, so it differs from the StartsWith variant only in the
		' operator constant.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Name_TX_EqualsNoCase
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		' Differs from SetWhere_Name_TX_Equals only by the True passed as the fifth argument to
		' AddCriteria. Column, type tag and _Equals operator are the same, so any difference in
		' matching comes from how AddCriteria treats that flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Name_TX
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Chooses the Name_TX operator from a short code in QueryOption: "C" for Contains, "E" or
		' an empty code for plain Equals, "SW" for StartsWith, "EW" for EndsWith, and "ENC" for
		' Equals with the True flag. The value is checked before the code is read, so a blank
		' value adds nothing whatever code is given.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		' Select Case runs only the first Case that matches. Under Visual Basic string comparison
		' a Nothing QueryOption equals an empty one, so both take the "E" branch. A code outside
		' the listed ones, such as "X", matches no Case and the method returns with nothing added.
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
			' Plain Equals with no fifth argument is the result both for an explicit "E" and for a
			' caller that gives no code at all.
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
			' "ENC" is the only code that makes this chooser build the flagged Equals criterion,
			' the same one SetWhere_Name_TX_EqualsNoCase produces directly.
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Name_TX_IsNull
	Public Sub SetWhere_Name_TX_IsNull()
		' Adds an IsNull criterion on Name_TX with no input to check. If it is combined with a
		' value filter on the same column, this class does not detect the conflict; it simply
		' makes a second AddCriteria call.
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Desc_TX_Equals
	Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
		' Exact-match filter on Desc_TX, built the same way as the Name_TX one. Only Nothing and
		' whitespace-only text are rejected. There is no length or content check, so a description
		' of any length is passed to AddCriteria unchanged.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Desc_TX_Contains
	Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
		' Substring filter on Desc_TX. For input "choc", the single criterion holds column
		' Desc_TX, value "choc", type "String", operator Contains and the True flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Desc_TX_StartsWith
	Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Desc_TX_EndsWith
	Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Desc_TX_EqualsNoCase
	Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
		' Flagged equality on Desc_TX. It produces the same call that the Desc_TX chooser makes
		' for the "ENC" code.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Desc_TX
	Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Desc_TX filter. For value "bar" with QueryOption "SW", the blank check
		' passes, Select Case reaches the "SW" branch, and one Startswith criterion with the True
		' flag is added. The same value with "C" gives a Contains criterion, and with "Q" gives
		' nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		' The branch is picked only by an exact match on the code string. Codes are compared as
		' given, with no trimming, so " SW" with a leading space matches no Case.
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Desc_TX_IsNull
	Public Sub SetWhere_Desc_TX_IsNull()
		' Unconditional IsNull criterion on Desc_TX. Calling it twice makes two AddCriteria calls;
		' this class does not suppress repeats.
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Style_TX_Equals
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		' Exact-match filter on Style_TX. The value is passed as text with the "String" tag.
		' Nothing and whitespace-only values return early, so a form field left empty adds no
		' Style_TX filter.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Style_TX_Contains
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Style_TX_StartsWith
	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		' Prefix filter on Style_TX. It passes the Startswith operator and the True flag; input "
		' " is rejected by the Trim check, while "S " is sent with its trailing space.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Style_TX_EndsWith
	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Style_TX_EqualsNoCase
	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Style_TX
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Style_TX filter with the same code table as the other choosers: C, E or
		' empty, SW, EW, ENC. The checks on the value run before the code is read.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Style_TX_IsNull
	Public Sub SetWhere_Style_TX_IsNull()
		' Adds an IsNull criterion on Style_TX on every call, with String.Empty as the value and
		' the "String" type tag.
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Size_TX_Equals
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		' Exact-match filter on Size_TX. The size is treated purely as text, so "10" and "10.0"
		' are different values here. No numeric parsing happens for this column.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Size_TX_Contains
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Size_TX_StartsWith
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Size_TX_EndsWith
	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		' Suffix filter on Size_TX. It passes EndsWith with the True flag after the usual Nothing
		' and blank checks.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Size_TX_EqualsNoCase
	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Size_TX
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Size_TX filter. With value "L" and QueryOption "E", one plain _Equals
		' criterion is added. With the same value and "ENC", the call is the same apart from the
		' trailing True.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Size_TX_IsNull
	Public Sub SetWhere_Size_TX_IsNull()
		' IsNull criterion on Size_TX, added with no checks because there is no input.
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Color_ID_Equals
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		' Equality filter on Color_ID with numeric checks. "7" becomes the Decimal 7. "7a" fails
		' IsNumeric and returns. "0" is dropped by the zero check, so Color_ID zero cannot be
		' targeted through this method.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Color_ID_GreaterThan
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		' Lower-bound filter on Color_ID. Zero is allowed as a bound because there is no zero
		' check. The accepted text is passed on unconverted with the "Decimal" tag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Color_ID_IsNull
	Public Sub SetWhere_Color_ID_IsNull()
		' Adds an IsNull criterion on Color_ID with the "Decimal" tag. This is the only method
		' here that can select rows whose Color_ID is null.
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Mfg_ID_Equals
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		' Equality filter on Mfg_ID, following the numeric pattern: Nothing, blank, non-numeric
		' and zero inputs return, and anything else is converted with CDec before it is added.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Mfg_ID_GreaterThan
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		' Lower-bound filter on Mfg_ID. Input "3.5" is accepted by IsNumeric and reaches
		' AddCriteria as the string "3.5"; the method itself does not require whole numbers.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Mfg_ID_IsNull
	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Ref_Item_CD_Equals
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
		' Ref_Item_CD is filtered as text with the "String" tag, not as a number. So "007" is
		' passed as the string "007" with its leading zeros, unlike the numeric Ref_Unit_CD
		' filters further down.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Ref_Item_CD_Contains
	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		' Substring filter on Ref_Item_CD. No IsNumeric check runs here, so a code made of digits
		' and letters is accepted.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Ref_Item_CD_StartsWith
	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Ref_Item_CD_EndsWith
	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Ref_Item_CD_EqualsNoCase
	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Ref_Item_CD
	Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Ref_Item_CD filter. For value "AB1" with QueryOption "C", one Contains
		' criterion with the True flag is added. With QueryOption Nothing, the plain Equals branch
		' is used.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Ref_Item_CD_IsNull
	Public Sub SetWhere_Ref_Item_CD_IsNull()
		' IsNull criterion on Ref_Item_CD, tagged "String" like the column's other filters.
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Image_Url_TX_Equals
	Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
		' Exact-match filter on Image_Url_TX. The text is not parsed or normalised here, so two
		' strings that name the same location but are spelled differently count as different
		' values.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Image_Url_TX_Contains
	Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Image_Url_TX_StartsWith
	Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
		' Prefix filter on Image_Url_TX with the True flag. A typical use is matching every value
		' that begins with a shared path fragment.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Image_Url_TX_EndsWith
	Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Image_Url_TX_EqualsNoCase
	Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Image_Url_TX
	Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Image_Url_TX filter. "EW" with value ".png" adds one EndsWith criterion with
		' the True flag; an unknown code adds nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Image_Url_TX_IsNull
	Public Sub SetWhere_Image_Url_TX_IsNull()
		' Adds an IsNull criterion on Image_Url_TX with no checks.
		m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Tax_YN_Equals
	Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
		' Equality filter on Tax_YN. The value is not limited to particular letters, so any
		' non-blank text, including "yes" or "N ", is passed unchanged with the "String" tag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Tax_YN_Contains
	Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
		' Substring filter on Tax_YN. It runs the same two checks as every text filter and passes
		' the Contains operator with the True flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Tax_YN_StartsWith
	Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Tax_YN_EndsWith
	Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Tax_YN_EqualsNoCase
	Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
		' Flagged equality on Tax_YN. It is the same call the Tax_YN chooser makes for code "ENC",
		' and differs from the plain Equals variant only by the trailing True.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Tax_YN
	Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Tax_YN filter. Value "Y" with code "E" gives a plain _Equals criterion, and
		' with code "ENC" the flagged one. A blank value such as " " returns before the code is
		' checked.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Tax_YN_IsNull
	Public Sub SetWhere_Tax_YN_IsNull()
		' Unconditional IsNull criterion on Tax_YN.
		m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Fract_YN_Equals
	Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
		' Equality filter on Fract_YN. Only Nothing and whitespace-only values are filtered out
		' before AddCriteria is called.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Fract_YN_Contains
	Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Fract_YN_StartsWith
	Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Fract_YN_EndsWith
	Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Fract_YN_EqualsNoCase
	Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
		' Flagged equality on Fract_YN. It passes True as the fifth argument, which the plain
		' Equals method above leaves out.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Fract_YN
	Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Fract_YN filter. An empty or Nothing code selects plain Equals; "C", "SW"
		' and "EW" select the flagged partial matches.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Fract_YN_IsNull
	Public Sub SetWhere_Fract_YN_IsNull()
		' IsNull criterion on Fract_YN, added on every call.
		m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Prompt_For_Price_YN_Equals
	Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
		' Equality filter on Prompt_For_Price_YN. It uses the standard text checks and sends the
		' original, untrimmed string.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Prompt_For_Price_YN_Contains
	Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Prompt_For_Price_YN_StartsWith
	Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Prompt_For_Price_YN_EndsWith
	Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Prompt_For_Price_YN_EqualsNoCase
	Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Prompt_For_Price_YN
	Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Prompt_For_Price_YN filter. For value "N" and code "SW", one Startswith
		' criterion with the True flag is added; no criterion is added when the value is Nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Prompt_For_Price_YN_IsNull
	Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
		' IsNull criterion on Prompt_For_Price_YN, with String.Empty as the value.
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_POS_Discountable_YN_Equals
	Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
		' Equality filter on POS_Discountable_YN. The value passes through the Nothing test first
		' so that the Trim call that follows cannot fail.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_POS_Discountable_YN_Contains
	Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_POS_Discountable_YN_StartsWith
	Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_POS_Discountable_YN_EndsWith
	Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_POS_Discountable_YN_EqualsNoCase
	Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_POS_Discountable_YN
	Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven POS_Discountable_YN filter. Only the five listed codes and the empty or
		' Nothing code produce a criterion; anything else leaves m_DataQuery untouched.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_POS_Discountable_YN_IsNull
	Public Sub SetWhere_POS_Discountable_YN_IsNull()
		' IsNull criterion on POS_Discountable_YN.
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Variable_Weight_YN_Equals
	Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
		' Equality filter on Variable_Weight_YN. A value of "Y" adds one _Equals criterion with
		' the "String" tag, while "" and "  " add nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Variable_Weight_YN_Contains
	Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Variable_Weight_YN_StartsWith
	Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Variable_Weight_YN_EndsWith
	Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Variable_Weight_YN_EqualsNoCase
	Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Variable_Weight_YN
	Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Variable_Weight_YN filter, using the same code table and first-match rule as
		' every other chooser in this class.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Variable_Weight_YN_IsNull
	Public Sub SetWhere_Variable_Weight_YN_IsNull()
		' IsNull criterion on Variable_Weight_YN.
		m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Food_Stamps_YN_Equals
	Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
		' Equality filter on Food_Stamps_YN. The value is checked only for Nothing and blankness,
		' then passed unchanged.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Food_Stamps_YN_Contains
	Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Food_Stamps_YN_StartsWith
	Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Food_Stamps_YN_EndsWith
	Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Food_Stamps_YN_EqualsNoCase
	Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Food_Stamps_YN
	Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Food_Stamps_YN filter. Code "EW" with value "Y" adds an EndsWith criterion
		' with the True flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Food_Stamps_YN_IsNull
	Public Sub SetWhere_Food_Stamps_YN_IsNull()
		' IsNull criterion on Food_Stamps_YN.
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Rain_Check_YN_Equals
	Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
		' Equality filter on Rain_Check_YN. It follows the plain Equals pattern, with no fifth
		' argument to AddCriteria.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Rain_Check_YN_Contains
	Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Rain_Check_YN_StartsWith
	Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Rain_Check_YN_EndsWith
	Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Rain_Check_YN_EqualsNoCase
	Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Rain_Check_YN
	Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Rain_Check_YN filter. The value check comes first, so even a valid code like
		' "C" adds nothing when the value is blank.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Rain_Check_YN_IsNull
	Public Sub SetWhere_Rain_Check_YN_IsNull()
		' IsNull criterion on Rain_Check_YN.
		m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Creat_BY_Equals
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		' Exact-match filter on Creat_BY. The user text is passed unchanged, so "admin" and "admin
		' " are different values at this point.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Creat_BY_Contains
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		' Substring filter on Creat_BY. The True flag is passed as with the other partial-match
		' filters, so a fragment such as "adm" reaches AddCriteria with the Contains operator.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Creat_BY_StartsWith
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Creat_BY_EndsWith
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Creat_BY_EqualsNoCase
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Creat_BY
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Creat_BY filter. Value "ops" with code "SW" gives one Startswith criterion;
		' the same value with no code gives plain Equals.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Creat_BY_IsNull
	Public Sub SetWhere_Creat_BY_IsNull()
		' IsNull criterion on Creat_BY.
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Creat_DT_Equals
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		' Exact date filter on Creat_DT. Input must pass IsDate, which, like CDate, reads the text
		' using the current culture's date format. So the same digits can mean a different day on
		' a machine with another day/month order.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		' IsDate must come before CDate, because CDate throws on text that is not a date. Failing
		' text such as "soon" makes the method return without adding anything.
		If IsDate(value) = False Then Return
		' The criterion is built by AddCriteria with the "DateTime" tag and no truncation setting.
		' The DateTrunc variant below is the one that marks the comparison with TruncDate.
		m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	'SetWhere_Creat_DT_Range
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Two-argument form that forwards to the three-argument overload with TruncDateField set
		' to True. A caller that needs False must call the overload directly.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' StartValue controls whether anything is added. A Nothing start returns before Trim can
		' fail, and a blank start returns too, whatever EndValue holds.
		If StartValue Is Nothing Then Return
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Return
		' When both ends parse as dates, one Between criterion is built. When only the start
		' parses, because EndValue is Nothing, blank or text such as "n/a", the Else branch adds a
		' single-date match instead. IsDate(Nothing) is False, so a missing EndValue never reaches
		' CDate.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			' The Between criterion is filled field by field on the object returned by
			' m_DataQuery.NewQueryCriteria; no AddCriteria call follows. The two dates are not
			' compared or reordered here, so a start later than the end is passed through
			' unchanged.
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				' This branch sets op and TruncDate but assigns no DataType; only the single-date
				' branch below sets DataType to "DateTime".
				.op = DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			' Fallback when only StartValue is a date. If StartValue does not parse, nothing is
			' added even when EndValue does parse, because the end date alone is never used.
			If IsDate(StartValue) = True Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					' The fallback criterion is an _Equals match on the start date. It carries the
					' caller's TruncDateField unchanged and is tagged "DateTime".
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	'SetWhere_Creat_DT_DateTrunc
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		' Same-day filter on Creat_DT. After the Nothing, blank and IsDate checks, it fills a
		' NewQueryCriteria object with _Equals and TruncDate forced to True, whatever the caller
		' might prefer.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsDate(value) = False Then Return
		' This uses NewQueryCriteria instead of AddCriteria, because the TruncDate field is set on
		' the criteria object and no AddCriteria call shown here passes it.
		With m_DataQuery.NewQueryCriteria
			.colname = "Creat_DT"
			.value = CDate(value)
			.op = DataqueryOps._Equals
			' TruncDate is fixed to True here; this is the only thing that separates this method
			' from SetWhere_Creat_DT_Equals apart from how the criterion is created.
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub
	'SetWhere_Creat_DT_GreaterThan
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		' Takes a Date instead of a string, so there is nothing to parse or check. A Date cannot
		' be Nothing, so a caller passing Nothing gets the default Date value, and that is added
		' as the bound like any other.
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Creat_DT_IsNull
	Public Sub SetWhere_Creat_DT_IsNull()
		' IsNull criterion on Creat_DT, tagged "DateTime", with String.Empty as its value.
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Mod_BY_Equals
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		' Exact-match filter on Mod_BY. It follows the same text pattern as Creat_BY, so the two
		' user columns can be filtered independently with the same inputs.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Mod_BY_Contains
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Mod_BY_StartsWith
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Mod_BY_EndsWith
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Mod_BY_EqualsNoCase
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Mod_BY
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Mod_BY filter. Value "j" with code "C" gives a Contains criterion with the
		' True flag; with code "ENC" it gives flagged Equals.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Mod_BY_IsNull
	Public Sub SetWhere_Mod_BY_IsNull()
		' IsNull criterion on Mod_BY.
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Mod_DT_Equals
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		' Exact date filter on Mod_DT. Input that fails IsDate, such as "tomorrow", returns
		' silently and leaves the criteria unchanged.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsDate(value) = False Then Return
		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	'SetWhere_Mod_DT_Range
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Two-argument Mod_DT range that forwards with TruncDateField True.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Builds either a Between or a single-date criterion on Mod_DT, depending on which of the two
	''' strings parse. It follows the same rules as the Creat_DT range: the start date is required,
	''' the end date is optional, and neither is reordered.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' A Nothing StartValue is caught before Trim, and a blank one right after; in both cases
		' EndValue is never looked at.
		If StartValue Is Nothing Then Return
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Return
		' Both values parse, so the range is added as Between, with value as the start, Endvalue
		' as the end and the caller's TruncDateField. As in the other Between branches, DataType
		' is not assigned.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			' Only the start parses. The criterion falls back to _Equals on that date with
			' DataType "DateTime", so a range with a bad end date becomes a one-date match.
			If IsDate(StartValue) = True Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	'SetWhere_Mod_DT_DateTrunc
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		' Same-day filter on Mod_DT. The criterion object is filled with _Equals, TruncDate True
		' and DataType "DateTime" once the input passes IsDate.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsDate(value) = False Then Return
		With m_DataQuery.NewQueryCriteria
			.colname = "Mod_DT"
			.value = CDate(value)
			.op = DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub
	'SetWhere_Mod_DT_GreaterThan
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		' Lower bound on Mod_DT from a Date argument. No validation runs, because a Date value
		' always exists.
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Mod_DT_IsNull
	Public Sub SetWhere_Mod_DT_IsNull()
		' IsNull criterion on Mod_DT.
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Activ_YN_Equals
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' Equality filter on Activ_YN. Text such as "Y" is passed as given; the method does not
		' restrict which letters are allowed.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Activ_YN_Contains
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Activ_YN_StartsWith
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Activ_YN_EndsWith
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Activ_YN_EqualsNoCase
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Activ_YN
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Activ_YN filter. An empty code takes the plain Equals branch because it is
		' the first Case listing String.Empty.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Activ_YN_IsNull
	Public Sub SetWhere_Activ_YN_IsNull()
		' IsNull criterion on Activ_YN.
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_UPC_TX_Equals
	Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
		' Exact-match filter on UPC_TX. The code is kept as text with the "String" tag, so leading
		' zeros in "0123" survive. Digit strings are not run through IsNumeric here.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_UPC_TX_Contains
	Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		' Substring match on UPC_TX with the True flag. It is useful for a partial code such as
		' "4567", which is sent as typed.
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_UPC_TX_StartsWith
	Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_UPC_TX_EndsWith
	Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_UPC_TX_EqualsNoCase
	Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_UPC_TX
	Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven UPC_TX filter. Code "SW" with value "012" adds a Startswith criterion, and
		' "EW" adds EndsWith; both carry the True flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_UPC_TX_IsNull
	Public Sub SetWhere_UPC_TX_IsNull()
		' IsNull criterion on UPC_TX.
		m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Color_Equals
	Public Sub SetWhere_Color_Equals(ByVal value As String)
		' Exact-match filter on the text column Color. This column is separate from the numeric
		' Color_ID filtered above, so "Red" here and 7 there are independent criteria.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Color_Contains
	Public Sub SetWhere_Color_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Color_StartsWith
	Public Sub SetWhere_Color_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Color_EndsWith
	Public Sub SetWhere_Color_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Color_EqualsNoCase
	Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Color
	Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Color filter. Value "Blu" with code "SW" gives a Startswith criterion. With
		' an unlisted code like "B", nothing is added.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Color_IsNull
	Public Sub SetWhere_Color_IsNull()
		' IsNull criterion on Color.
		m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_ItemType_Equals
	Public Sub SetWhere_ItemType_Equals(ByVal value As String)
		' Exact-match filter on ItemType, passed as text with the "String" tag after the Nothing
		' and blank checks.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_ItemType_Contains
	Public Sub SetWhere_ItemType_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_ItemType_StartsWith
	Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_ItemType_EndsWith
	Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_ItemType_EqualsNoCase
	Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_ItemType
	Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
		' Code-driven ItemType filter with the shared code table. A Nothing code behaves like an
		' empty one and gives plain Equals.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_ItemType_IsNull
	Public Sub SetWhere_ItemType_IsNull()
		' IsNull criterion on ItemType.
		m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Start_Time_DT_Equals
	Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
		' Exact date filter on Start_Time_DT. It uses AddCriteria without truncation, unlike the
		' DateTrunc form below.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsDate(value) = False Then Return
		m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	'SetWhere_Start_Time_DT_Range
	Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Two-argument Start_Time_DT range that defaults TruncDateField to True.
		SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Start_Time_DT range. A valid start with a valid end gives Between. A valid start alone gives
	''' _Equals with DataType "DateTime". An invalid or missing start gives nothing.
	''' </summary>
	Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing Then Return
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Return
		' Because of AndAlso, IsDate(EndValue) is evaluated only after the start has passed. The
		' Else branch then tests the start again to tell "start only" apart from "neither".
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Start_Time_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			' Reached when at least one side failed IsDate. This test separates a usable start
			' from a start that also failed, in which case nothing is added.
			If IsDate(StartValue) = True Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Start_Time_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	'SetWhere_Start_Time_DT_DateTrunc
	Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
		' Same-day filter on Start_Time_DT, with TruncDate fixed to True on the object returned by
		' NewQueryCriteria.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsDate(value) = False Then Return
		With m_DataQuery.NewQueryCriteria
			.colname = "Start_Time_DT"
			.value = CDate(value)
			.op = DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub
	'SetWhere_Start_Time_DT_GreaterThan
	Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)
		' Lower bound on Start_Time_DT, taken as a Date, so no parsing is involved.
		m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Start_Time_DT_IsNull
	Public Sub SetWhere_Start_Time_DT_IsNull()
		' IsNull criterion on Start_Time_DT.
		m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	'SetWhere_NewPrice_Equals
	Public Sub SetWhere_NewPrice_Equals(ByVal value As String)
		' Equality filter on NewPrice. Because of the zero check, a price of "0" or "0.00" adds
		' nothing, so this method cannot be used to find zero prices. "4.99" is stored as the
		' Decimal 4.99.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("NewPrice", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_NewPrice_GreaterThan
	Public Sub SetWhere_NewPrice_GreaterThan(ByVal value As String)
		' Lower bound on NewPrice. "0" is accepted, so this can select prices above zero, which
		' the Equals variant's zero check rules out in its own case.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("NewPrice", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_NewPrice_IsNull
	Public Sub SetWhere_NewPrice_IsNull()
		' IsNull criterion on NewPrice, tagged "Decimal".
		m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_PriceStore_Equals
	Public Sub SetWhere_PriceStore_Equals(ByVal value As String)
		' Equality filter on PriceStore, using the numeric checks and CDec conversion; zero-valued
		' input returns before any criterion is built.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("PriceStore", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_PriceStore_GreaterThan
	Public Sub SetWhere_PriceStore_GreaterThan(ByVal value As String)
		' Lower bound on PriceStore. Numeric text is passed on unconverted with the "Decimal" tag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("PriceStore", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_PriceStore_IsNull
	Public Sub SetWhere_PriceStore_IsNull()
		' IsNull criterion on PriceStore.
		m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Custom_Equals
	Public Sub SetWhere_Custom_Equals(ByVal value As String)
		' Exact-match filter on the text column Custom, using the standard Nothing and blank
		' checks.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Custom_Contains
	Public Sub SetWhere_Custom_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Custom_StartsWith
	Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Custom_EndsWith
	Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Custom_EqualsNoCase
	Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Custom
	Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Custom filter. For value "x" and code "ENC", one flagged _Equals criterion
		' is added.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Custom_IsNull
	Public Sub SetWhere_Custom_IsNull()
		' IsNull criterion on Custom.
		m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Ref_Custom_ID_Equals
	Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
		' Equality filter on Ref_Custom_ID. "15" becomes the Decimal 15, while "" and "0" add
		' nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Ref_Custom_ID_GreaterThan
	Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
		' Lower bound on Ref_Custom_ID; it accepts zero and negative numeric text.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Ref_Custom_ID_IsNull
	Public Sub SetWhere_Ref_Custom_ID_IsNull()
		m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Ref_Unit_CD_Equals
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
		' Ref_Unit_CD is filtered as a number here, with IsNumeric, the zero check, CDec and the
		' "Decimal" tag, even though the similarly named Ref_Item_CD is handled as text. Input
		' "A1" therefore adds nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Ref_Unit_CD_GreaterThan
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		' Lower bound on Ref_Unit_CD. Only numeric text gets through.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Ref_Unit_CD_IsNull
	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		' IsNull criterion on Ref_Unit_CD with the "Decimal" tag.
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Unit_Name_TX_Equals
	Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
		' Exact-match filter on Unit_Name_TX, as text.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Unit_Name_TX_Contains
	Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Unit_Name_TX_StartsWith
	Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Unit_Name_TX_EndsWith
	Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Unit_Name_TX_EqualsNoCase
	Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Unit_Name_TX
	Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Unit_Name_TX filter. Code "C" with value "case" adds Contains with the True
		' flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Unit_Name_TX_IsNull
	Public Sub SetWhere_Unit_Name_TX_IsNull()
		' IsNull criterion on Unit_Name_TX.
		m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Deposit_Item_ID_Equals
	Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
		' Equality filter on Deposit_Item_ID. A zero ID is skipped by the CDbl check, so this
		' method never adds a Deposit_Item_ID = 0 filter.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Deposit_Item_ID_GreaterThan
	Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
		' Lower bound on Deposit_Item_ID. A bound of "0" is accepted.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Deposit_Item_ID_IsNull
	Public Sub SetWhere_Deposit_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Tax1_ID_Equals
	Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
		' Equality filter on Tax1_ID using the numeric pattern. Input "2" is converted to the
		' Decimal 2 before it reaches AddCriteria.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Tax1_ID_GreaterThan
	Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
		' Lower bound on Tax1_ID. The string is passed on with the "Decimal" tag and is not
		' converted here.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Tax1_ID_IsNull
	Public Sub SetWhere_Tax1_ID_IsNull()
		m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Tax2_ID_Equals
	Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
		' Equality filter on Tax2_ID, with the same checks and zero-skip as Tax1_ID. Each tax ID
		' column is filtered by its own method.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Tax2_ID_GreaterThan
	Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Tax2_ID_IsNull
	Public Sub SetWhere_Tax2_ID_IsNull()
		m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Tax3_ID_Equals
	Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
		' Equality filter on Tax3_ID; non-numeric, blank, Nothing and zero input all return
		' without a criterion.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Tax3_ID_GreaterThan
	Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Tax3_ID_IsNull
	Public Sub SetWhere_Tax3_ID_IsNull()
		m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_VendorPartNo_Equals
	Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
		' Exact-match filter on VendorPartNo. Part numbers are text here, so "00A-1" is passed
		' unchanged and there is no IsNumeric check.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_VendorPartNo_Contains
	Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_VendorPartNo_StartsWith
	Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_VendorPartNo_EndsWith
	Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_VendorPartNo_EqualsNoCase
	Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_VendorPartNo
	Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
		' Code-driven VendorPartNo filter. Value "A-1" with code "EW" gives an EndsWith criterion
		' with the True flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_VendorPartNo_IsNull
	Public Sub SetWhere_VendorPartNo_IsNull()
		' IsNull criterion on VendorPartNo.
		m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Vendor_ID_Equals
	Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
		' Equality filter on Vendor_ID. "42" becomes the Decimal 42; "0", "" and "abc" add
		' nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Vendor_ID_GreaterThan
	Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
		' Lower bound on Vendor_ID. The accepted text goes to AddCriteria as given.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Vendor_ID_IsNull
	Public Sub SetWhere_Vendor_ID_IsNull()
		m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Min_Qty_NR_Equals
	Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)
		' Equality filter on Min_Qty_NR. A quantity of zero cannot be matched here because of the
		' CDbl check; a fraction such as "2.5" is kept as the Decimal 2.5.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Min_Qty_NR_GreaterThan
	Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)
		' Lower bound on Min_Qty_NR. "0" is accepted as the bound.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Min_Qty_NR_IsNull
	Public Sub SetWhere_Min_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Order_Qty_NR_Equals
	Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)
		' Equality filter on Order_Qty_NR, with the numeric checks and the zero-skip.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Order_Qty_NR_GreaterThan
	Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Order_Qty_NR_IsNull
	Public Sub SetWhere_Order_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Cost_Start_Time_DT_Equals
	Public Sub SetWhere_Cost_Start_Time_DT_Equals(ByVal value As String)
		' Exact date filter on Cost_Start_Time_DT, parsed with CDate after IsDate accepts it.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsDate(value) = False Then Return
		m_DataQuery.AddCriteria("Cost_Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	'SetWhere_Cost_Start_Time_DT_Range
	Public Sub SetWhere_Cost_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Two-argument Cost_Start_Time_DT range that forwards with TruncDateField True.
		SetWhere_Cost_Start_Time_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Cost_Start_Time_DT range, following the shared rules: the start date is required, a valid
	''' end adds Between, and otherwise there is a single _Equals on the start.
	''' </summary>
	Public Sub SetWhere_Cost_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing Then Return
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Return
		' Both ends are dates, so the Between criterion holds CDate of each and the caller's
		' truncation flag; DataType is left unassigned on this branch.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Cost_Start_Time_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			' Start-only fallback. The criterion gets _Equals, the caller's TruncDateField and the
			' "DateTime" DataType.
			If IsDate(StartValue) = True Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Cost_Start_Time_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	'SetWhere_Cost_Start_Time_DT_DateTrunc
	Public Sub SetWhere_Cost_Start_Time_DT_DateTrunc(ByVal value As String)
		' Same-day filter on Cost_Start_Time_DT, with TruncDate forced to True.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsDate(value) = False Then Return
		With m_DataQuery.NewQueryCriteria
			.colname = "Cost_Start_Time_DT"
			.value = CDate(value)
			.op = DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub
	'SetWhere_Cost_Start_Time_DT_GreaterThan
	Public Sub SetWhere_Cost_Start_Time_DT_GreaterThan(ByVal value As Date)
		' Lower bound on Cost_Start_Time_DT from a Date argument, with no checks.
		m_DataQuery.AddCriteria("Cost_Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Cost_Start_Time_DT_IsNull
	Public Sub SetWhere_Cost_Start_Time_DT_IsNull()
		m_DataQuery.AddCriteria("Cost_Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Cost_Equals
	Public Sub SetWhere_Cost_Equals(ByVal value As String)
		' Equality filter on Cost. Zero cost returns early; "1.25" becomes the Decimal 1.25.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Cost", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Cost_GreaterThan
	Public Sub SetWhere_Cost_GreaterThan(ByVal value As String)
		' Lower bound on Cost. Input "0" gives a GreaterThan criterion with the string "0".
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Cost", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Cost_IsNull
	Public Sub SetWhere_Cost_IsNull()
		m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_NewCost_Equals
	Public Sub SetWhere_NewCost_Equals(ByVal value As String)
		' Equality filter on NewCost, using the same numeric checks as Cost.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("NewCost", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_NewCost_GreaterThan
	Public Sub SetWhere_NewCost_GreaterThan(ByVal value As String)
		' Lower bound on NewCost. Negative text such as "-1" passes IsNumeric and is sent as is.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("NewCost", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_NewCost_IsNull
	Public Sub SetWhere_NewCost_IsNull()
		m_DataQuery.AddCriteria("NewCost", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Part_ID_Equals
	Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
		' Equality filter on Part_ID, with the numeric checks and zero-skip.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Part_ID_GreaterThan
	Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Part_ID_IsNull
	Public Sub SetWhere_Part_ID_IsNull()
		m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Order_YN_Equals
	Public Sub SetWhere_Order_YN_Equals(ByVal value As String)
		' Exact-match filter on Order_YN as text.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Order_YN_Contains
	Public Sub SetWhere_Order_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Order_YN_StartsWith
	Public Sub SetWhere_Order_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Order_YN_EndsWith
	Public Sub SetWhere_Order_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Order_YN_EqualsNoCase
	Public Sub SetWhere_Order_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Order_YN
	Public Sub SetWhere_Order_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Order_YN filter. An unknown code adds nothing, even when the value is valid.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Order_YN_IsNull
	Public Sub SetWhere_Order_YN_IsNull()
		m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Order_Item_ID_Equals
	Public Sub SetWhere_Order_Item_ID_Equals(ByVal value As String)
		' Equality filter on Order_Item_ID. "0" is skipped, and "9" becomes the Decimal 9.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Order_Item_ID_GreaterThan
	Public Sub SetWhere_Order_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Order_Item_ID_IsNull
	Public Sub SetWhere_Order_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Category_ID_Equals
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
		' Equality filter on Category_ID. Zero is treated as "no filter", so a category selector
		' left at 0 adds nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Category_ID_GreaterThan
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Category_ID_IsNull
	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Sub_Category_ID_Equals
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
		' Equality filter on Sub_Category_ID, with the same zero-as-no-filter rule as Category_ID.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Sub_Category_ID_GreaterThan
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Sub_Category_ID_IsNull
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Dept_ID_Equals
	Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
		' Equality filter on Dept_ID. Only non-zero numeric text produces a criterion.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Dept_ID_GreaterThan
	Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Dept_ID_IsNull
	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Mfg_Type_CD_Equals
	Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
		' Mfg_Type_CD is filtered as a number, with the "Decimal" tag, IsNumeric and the zero
		' check; text codes are rejected.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Mfg_Type_CD_GreaterThan
	Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Mfg_Type_CD_IsNull
	Public Sub SetWhere_Mfg_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Discontinued_YN_Equals
	Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
		' Exact-match filter on Discontinued_YN as text.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Discontinued_YN_Contains
	Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Discontinued_YN_StartsWith
	Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Discontinued_YN_EndsWith
	Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Discontinued_YN_EqualsNoCase
	Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Discontinued_YN
	Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Discontinued_YN filter. Code "E" with "N" gives plain _Equals; "ENC" gives
		' the flagged version.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Discontinued_YN_IsNull
	Public Sub SetWhere_Discontinued_YN_IsNull()
		m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_TransmitToScale_YN_Equals
	Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
		' Exact-match filter on TransmitToScale_YN.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_TransmitToScale_YN_Contains
	Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_TransmitToScale_YN_StartsWith
	Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_TransmitToScale_YN_EndsWith
	Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_TransmitToScale_YN_EqualsNoCase
	Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_TransmitToScale_YN
	Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven TransmitToScale_YN filter, using the shared code table and first-match
		' Select Case.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_TransmitToScale_YN_IsNull
	Public Sub SetWhere_TransmitToScale_YN_IsNull()
		m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_CalculateQtyFromPrice_YN_Equals
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
		' Exact-match filter on CalculateQtyFromPrice_YN.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_CalculateQtyFromPrice_YN_Contains
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_CalculateQtyFromPrice_YN_StartsWith
	Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_CalculateQtyFromPrice_YN_EndsWith
	Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase
	Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_CalculateQtyFromPrice_YN
	Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven CalculateQtyFromPrice_YN filter. A blank value returns before the code is
		' read.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_CalculateQtyFromPrice_YN_IsNull
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_SendSpecialPrices_YN_Equals
	Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
		' Exact-match filter on SendSpecialPrices_YN.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_SendSpecialPrices_YN_Contains
	Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_SendSpecialPrices_YN_StartsWith
	Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_SendSpecialPrices_YN_EndsWith
	Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_SendSpecialPrices_YN_EqualsNoCase
	Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_SendSpecialPrices_YN
	Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven SendSpecialPrices_YN filter. Code "C" adds Contains with the True flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_SendSpecialPrices_YN_IsNull
	Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_PLU_TX_Equals
	Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
		' Exact-match filter on PLU_TX. It is kept as text, so "0042" keeps its leading zeros.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_PLU_TX_Contains
	Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_PLU_TX_StartsWith
	Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_PLU_TX_EndsWith
	Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_PLU_TX_EqualsNoCase
	Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_PLU_TX
	Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven PLU_TX filter. Value "42" with code "EW" adds an EndsWith criterion.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_PLU_TX_IsNull
	Public Sub SetWhere_PLU_TX_IsNull()
		m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Override_Desc_YN_Equals
	Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
		' Exact-match filter on Override_Desc_YN.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Override_Desc_YN_Contains
	Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Override_Desc_YN_StartsWith
	Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Override_Desc_YN_EndsWith
	Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Override_Desc_YN_EqualsNoCase
	Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Override_Desc_YN
	Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Override_Desc_YN filter. A Nothing code selects plain Equals.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Override_Desc_YN_IsNull
	Public Sub SetWhere_Override_Desc_YN_IsNull()
		m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Scale_Desc_TX_Equals
	Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
		' Exact-match filter on Scale_Desc_TX as text.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Scale_Desc_TX_Contains
	Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Scale_Desc_TX_StartsWith
	Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Scale_Desc_TX_EndsWith
	Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Scale_Desc_TX_EqualsNoCase
	Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Scale_Desc_TX
	Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Scale_Desc_TX filter. Value "ham" with code "C" adds Contains with the True
		' flag.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Scale_Desc_TX_IsNull
	Public Sub SetWhere_Scale_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Wrapped_Tare_Wght_NR_Equals
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
		' Equality filter on Wrapped_Tare_Wght_NR. A tare of zero cannot be matched through this
		' method; "0.02" becomes the Decimal 0.02.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Wrapped_Tare_Wght_NR_GreaterThan
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
		' Lower bound on Wrapped_Tare_Wght_NR. "0" is accepted.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Wrapped_Tare_Wght_NR_IsNull
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
		m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Unwrapped_Tare_Wght_NR_Equals
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
		' Equality filter on Unwrapped_Tare_Wght_NR, with the same rules as the wrapped tare.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Unwrapped_Tare_Wght_NR_IsNull
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
		m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Ingredients_TX_Equals
	Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
		' Exact-match filter on Ingredients_TX. Long text is passed as given.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Ingredients_TX_Contains
	Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Ingredients_TX_StartsWith
	Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Ingredients_TX_EndsWith
	Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Ingredients_TX_EqualsNoCase
	Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Ingredients_TX
	Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Ingredients_TX filter. Code "C" with value "nut" adds a Contains criterion.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Ingredients_TX_IsNull
	Public Sub SetWhere_Ingredients_TX_IsNull()
		m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Ingredients_ID_Equals
	Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
		' Equality filter on Ingredients_ID, with the numeric checks and zero-skip.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Ingredients_ID_GreaterThan
	Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Ingredients_ID_IsNull
	Public Sub SetWhere_Ingredients_ID_IsNull()
		m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Shelf_Life_TX_Equals
	Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
		' Exact-match filter on Shelf_Life_TX, which is treated as text, not as a number.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Shelf_Life_TX_Contains
	Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Shelf_Life_TX_StartsWith
	Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Shelf_Life_TX_EndsWith
	Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Shelf_Life_TX_EqualsNoCase
	Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Shelf_Life_TX
	Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Shelf_Life_TX filter with the shared code table.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Shelf_Life_TX_IsNull
	Public Sub SetWhere_Shelf_Life_TX_IsNull()
		m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Dept_Num_ID_Equals
	Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
		' Equality filter on Dept_Num_ID. It is numeric, with the zero check, separate from
		' Dept_ID.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Dept_Num_ID_GreaterThan
	Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Dept_Num_ID_IsNull
	Public Sub SetWhere_Dept_Num_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Product_Life_TX_Equals
	Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
		' Exact-match filter on Product_Life_TX as text.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Product_Life_TX_Contains
	Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Product_Life_TX_StartsWith
	Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Product_Life_TX_EndsWith
	Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Product_Life_TX_EqualsNoCase
	Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Product_Life_TX
	Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Product_Life_TX filter. An unlisted code adds nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Product_Life_TX_IsNull
	Public Sub SetWhere_Product_Life_TX_IsNull()
		m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Target_Margin_NR_Equals
	Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)
		' Equality filter on Target_Margin_NR. "0.35" is stored as the Decimal 0.35, while a
		' target of zero is skipped.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Target_Margin_NR_GreaterThan
	Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)
		' Lower bound on Target_Margin_NR. Fractional text such as "0.2" is passed unconverted.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Target_Margin_NR_IsNull
	Public Sub SetWhere_Target_Margin_NR_IsNull()
		m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Extra_Cost_NR_Equals
	Public Sub SetWhere_Extra_Cost_NR_Equals(ByVal value As String)
		' Equality filter on Extra_Cost_NR, with the numeric checks and zero-skip.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Extra_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Extra_Cost_NR_GreaterThan
	Public Sub SetWhere_Extra_Cost_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Extra_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Extra_Cost_NR_IsNull
	Public Sub SetWhere_Extra_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Freight_Cost_NR_Equals
	Public Sub SetWhere_Freight_Cost_NR_Equals(ByVal value As String)
		' Equality filter on Freight_Cost_NR. Zero freight cannot be matched here.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Freight_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Freight_Cost_NR_GreaterThan
	Public Sub SetWhere_Freight_Cost_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Freight_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Freight_Cost_NR_IsNull
	Public Sub SetWhere_Freight_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Reg_Price_NR_Equals
	Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
		' Equality filter on Reg_Price_NR. "3.00" becomes the Decimal 3.00, and "0" adds nothing.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Reg_Price_NR_GreaterThan
	Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Reg_Price_NR_IsNull
	Public Sub SetWhere_Reg_Price_NR_IsNull()
		m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Amnt_NR_Equals
	Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
		' Equality filter on Amnt_NR, with the standard numeric pattern.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Amnt_NR_GreaterThan
	Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Amnt_NR_IsNull
	Public Sub SetWhere_Amnt_NR_IsNull()
		m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Average_Margin_Cost_NR_Equals
	Public Sub SetWhere_Average_Margin_Cost_NR_Equals(ByVal value As String)
		' Equality filter on Average_Margin_Cost_NR, with the numeric checks and zero-skip.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Average_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Average_Margin_Cost_NR_GreaterThan
	Public Sub SetWhere_Average_Margin_Cost_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Average_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Average_Margin_Cost_NR_IsNull
	Public Sub SetWhere_Average_Margin_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Catalog_Margin_Cost_NR_Equals
	Public Sub SetWhere_Catalog_Margin_Cost_NR_Equals(ByVal value As String)
		' Equality filter on Catalog_Margin_Cost_NR, with the same checks as the average margin
		' cost.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Catalog_Margin_Cost_NR_GreaterThan
	Public Sub SetWhere_Catalog_Margin_Cost_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Catalog_Margin_Cost_NR_IsNull
	Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Inventory_Qty_NR_Equals
	Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)
		' Equality filter on Inventory_Qty_NR. A count of zero is skipped, so this cannot find
		' out-of-stock rows.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Inventory_Qty_NR_GreaterThan
	Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)
		' Lower bound on Inventory_Qty_NR. "-1" and "0" are both accepted as bounds.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Inventory_Qty_NR_IsNull
	Public Sub SetWhere_Inventory_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Cost_Discount_NR_Equals
	Public Sub SetWhere_Cost_Discount_NR_Equals(ByVal value As String)
		' Equality filter on Cost_Discount_NR, with the numeric checks.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Cost_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Cost_Discount_NR_GreaterThan
	Public Sub SetWhere_Cost_Discount_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Cost_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Cost_Discount_NR_IsNull
	Public Sub SetWhere_Cost_Discount_NR_IsNull()
		m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Sugg_Price_NR_Equals
	Public Sub SetWhere_Sugg_Price_NR_Equals(ByVal value As String)
		' Equality filter on Sugg_Price_NR. Zero is skipped.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Sugg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Sugg_Price_NR_GreaterThan
	Public Sub SetWhere_Sugg_Price_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Sugg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Sugg_Price_NR_IsNull
	Public Sub SetWhere_Sugg_Price_NR_IsNull()
		m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Sugg_Margin_NR_Equals
	Public Sub SetWhere_Sugg_Margin_NR_Equals(ByVal value As String)
		' Equality filter on Sugg_Margin_NR. Non-numeric input returns silently.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Sugg_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Sugg_Margin_NR_GreaterThan
	Public Sub SetWhere_Sugg_Margin_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Sugg_Margin_NR_IsNull
	Public Sub SetWhere_Sugg_Margin_NR_IsNull()
		m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Update_Base_Case_Costs_YN_Equals
	Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(ByVal value As String)
		' Exact-match filter on Update_Base_Case_Costs_YN.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Update_Base_Case_Costs_YN_Contains
	Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Update_Base_Case_Costs_YN_StartsWith
	Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Update_Base_Case_Costs_YN_EndsWith
	Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase
	Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Update_Base_Case_Costs_YN
	Public Sub SetWhere_Update_Base_Case_Costs_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Update_Base_Case_Costs_YN filter, using the shared code table.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Update_Base_Case_Costs_YN_IsNull
	Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Auto_Update_Cost_YN_Equals
	Public Sub SetWhere_Auto_Update_Cost_YN_Equals(ByVal value As String)
		' Exact-match filter on Auto_Update_Cost_YN.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Auto_Update_Cost_YN_Contains
	Public Sub SetWhere_Auto_Update_Cost_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Auto_Update_Cost_YN_StartsWith
	Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Auto_Update_Cost_YN_EndsWith
	Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Auto_Update_Cost_YN_EqualsNoCase
	Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Auto_Update_Cost_YN
	Public Sub SetWhere_Auto_Update_Cost_YN(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Auto_Update_Cost_YN filter. Code "E" with "Y" adds plain _Equals.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Auto_Update_Cost_YN_IsNull
	Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
		m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Base_Item_ID_Equals
	Public Sub SetWhere_Base_Item_ID_Equals(ByVal value As String)
		' Equality filter on Base_Item_ID. It uses the numeric pattern, so zero is treated as no
		' filter.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Base_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Base_Item_ID_GreaterThan
	Public Sub SetWhere_Base_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Base_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Base_Item_ID_IsNull
	Public Sub SetWhere_Base_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Base_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Base_Item_Name_TX_Equals
	Public Sub SetWhere_Base_Item_Name_TX_Equals(ByVal value As String)
		' Exact-match filter on Base_Item_Name_TX as text.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals)
	End Sub
	'SetWhere_Base_Item_Name_TX_Contains
	Public Sub SetWhere_Base_Item_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	'SetWhere_Base_Item_Name_TX_StartsWith
	Public Sub SetWhere_Base_Item_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
	End Sub
	'SetWhere_Base_Item_Name_TX_EndsWith
	Public Sub SetWhere_Base_Item_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	'SetWhere_Base_Item_Name_TX_EqualsNoCase
	Public Sub SetWhere_Base_Item_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	'SetWhere_Base_Item_Name_TX
	Public Sub SetWhere_Base_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Code-driven Base_Item_Name_TX filter. Code "SW" with "Cola" adds a Startswith criterion.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		Select Case QueryOption
			Case "C"
				m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty
				m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals)
			Case "SW"
				m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
			Case "EW"
				m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty
				m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	'SetWhere_Base_Item_Name_TX_IsNull
	Public Sub SetWhere_Base_Item_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Base_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	'SetWhere_Case_Qty_NR_Equals
	Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
		' Equality filter on Case_Qty_NR. "12" becomes the Decimal 12, and "0" is skipped.
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	'SetWhere_Case_Qty_NR_GreaterThan
	Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
		' Lower bound on Case_Qty_NR. "1" gives a GreaterThan criterion with the string "1".
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) = True Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	'SetWhere_Case_Qty_NR_IsNull
	Public Sub SetWhere_Case_Qty_NR_IsNull()
		' IsNull criterion on Case_Qty_NR, tagged "Decimal".
		m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	' End Custom Helper Code
End Class
