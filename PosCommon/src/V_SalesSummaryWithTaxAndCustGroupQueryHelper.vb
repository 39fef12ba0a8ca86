' Builds the filter for a sales-summary query by adding criteria to the m_DataQuery object
' inherited from BaseQueryHelper; each criterion names a column, a value, a type tag ("Decimal",
' "String" or "DateTime") and an operator. Callers turn search-form text into filters. Numeric
' columns skip blank or non-numeric text, text columns skip blank input and choose a match style
' from a short code, and the sale date column parses dates and can build a between range. The
' setters share only the inherited query object, can be called in any order, and nothing in this
' class removes a criterion once added. In-list and some date setters fill a criterion from
' NewQueryCriteria instead of calling AddCriteria.
Option Strict On
Option Explicit On

Imports GalriVik 

''' <summary>
''' Every method returns nothing and works only by side effect on the inherited m_DataQuery, so the
''' criteria exist on this instance's query object alone.
''' </summary>
Public Class V_SalesSummaryWithTaxAndCustGroupQueryHelper
	Inherits GalriVik.BaseQueryHelper

	''' <summary>
	''' Nothing, empty or whitespace-only text adds nothing, and so does text IsNumeric rejects or
	''' any value equal to zero. So "0" or "0.00" means no filter rather than ExtPrice = 0, while
	''' "12.50" is converted by CDec and adds ExtPrice = 12.50 as a Decimal.
	''' </summary>
	Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' AndAlso short-circuits, so CDbl only runs on text IsNumeric already accepted; with a
			' plain And, text like "abc" would reach CDbl and throw InvalidCastException.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Unlike the Equals setter, zero is accepted here, so "0" adds ExtPrice &gt; 0. The text
	''' itself is passed with the "Decimal" tag rather than being converted with CDec.
	''' </summary>
	Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' The list must not be Nothing, because Count is read without a check; an empty list adds
	''' nothing. The criterion is obtained from DataQuery.NewQueryCriteria and filled in place,
	''' AddCriteria is not called, and the strings are handed over without IsNumeric checks or a
	''' type tag.
	''' </summary>
	Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "ExtPrice"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Takes no input and unconditionally calls AddCriteria; String.Empty fills the value slot and
	''' the "Decimal" tag matches the other ExtPrice setters.
	''' </summary>
	Public Sub SetWhere_ExtPrice_IsNull()
		m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_ExtPrice_IsNotNull()
		m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Fractional text passes IsNumeric, so "3.5" adds Dept_ID = 3.5 as a Decimal; nothing here
	''' rounds to a whole identifier.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Negative text such as "-1" passes IsNumeric and is forwarded unchanged, giving Dept_ID &gt;
	''' -1.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Entries are not validated, so any text in the list, numeric or not, becomes part of the
	''' static in-values.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Dept_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The guard converts with CDbl but the stored value uses CDec. Text inside Double range yet
	''' beyond Decimal range, such as "1E30", passes the guard and then makes CDec throw
	''' OverflowException.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Because the raw text is forwarded, "1E30" does not throw in this method; no numeric
	''' conversion happens here at all.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Category_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Surrounding spaces do not block a match: " 7 " passes the Trim test, IsNumeric and CDec,
	''' giving Sub_Category_ID = 7.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' The GreaterThan setters never reject zero, so "0" here adds Sub_Category_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Sub_Category_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Text columns skip only Nothing, empty and whitespace-only input. The untrimmed value is what
	''' gets passed, so " North " is matched with its spaces, and only the four-argument AddCriteria
	''' form is used.
	''' </summary>
	Public Sub SetWhere_Dept_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains, StartsWith and EndsWith each pass True as the fifth AddCriteria argument; the
	''' value text is forwarded exactly as given.
	''' </summary>
	Public Sub SetWhere_Dept_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Differs from SetWhere_Dept_Equals only by the trailing True argument to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Dispatches on a code: "C" gives Contains, "E" gives plain equality, "SW" gives StartsWith,
	''' "EW" gives EndsWith and "ENC" gives equality with the True flag. Any other code, for example
	''' "X", adds nothing, and the value guard runs before the code is looked at.
	''' </summary>
	Public Sub SetWhere_Dept(ByVal value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Same in-list pattern as the numeric columns; values like "Produce" are handed over as the
	''' static list with no type tag set.
	''' </summary>
	Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Dept"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Dept_IsNull()
		m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Dept_IsNotNull()
		m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The Category setters mirror the Dept ones exactly, only the column string differs.
	''' </summary>
	Public Sub SetWhere_Category_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Category_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Category_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Category_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Uses the same code table as SetWhere_Dept; for example ("Bev", "SW") adds a StartsWith
	''' criterion on Category with the True flag, and ("Bev", "sw") adds nothing since only the
	''' listed codes match a branch.
	''' </summary>
	Public Sub SetWhere_Category(ByVal value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Category"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Category_IsNull()
		m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_IsNotNull()
		m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The column string is spelled without an underscore, unlike Sub_Category_ID, and is passed to
	''' AddCriteria verbatim, so the spelling must match the queried column.
	''' </summary>
	Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' ("Frozen", "ENC") reaches the last branch and adds equality on SubCategory with the True
	''' flag; ("Frozen", "E") adds it without the flag.
	''' </summary>
	Public Sub SetWhere_SubCategory(ByVal value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	Public Sub SetWhere_SubCategory_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "SubCategory"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_SubCategory_IsNull()
		m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_SubCategory_IsNotNull()
		m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Non-numeric text such as "abc" is ignored silently rather than raising, so a mistyped store
	''' number simply leaves Store_ID unfiltered.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' "5" adds Store_ID &gt; 5 with the text "5" as the value and the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' A list such as {"1", "3"} becomes the static in-values for Store_ID; the strings are not
	''' converted to numbers here.
	''' </summary>
	Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Store_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Store_ID_IsNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Store_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' IsDate and CDate both parse with the current culture, so the same text can yield different
	''' dates on machines with different regional settings. No TruncDate flag is set, unlike
	''' SetWhere_Sale_DT_DateTrunc.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Convenience overload that forwards with TruncDateField set to True.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Sale_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' A blank or Nothing start adds nothing, even when the end is a valid date, and a start IsDate
	''' rejects also adds nothing. When both parse, one between criterion is built; when only the
	''' start parses, an equals criterion on the start date is built instead. Start and end are not
	''' compared, so they are passed in the order given.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' IsDate returns False for Nothing, so EndValue may be Nothing and simply selects the
			' single-date branch.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' The criterion from m_DataQuery.NewQueryCriteria is filled in place and
				' AddCriteria is not called, so the fields set below make up the whole criterion.
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Sale_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.between
				' TruncDate follows the caller's flag in both branches, so the two-argument
				' overload truncates and the three-argument form can turn truncation off.
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Sale_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Builds the same criterion as the single-date branch of SetWhere_Sale_DT_Range with
	''' truncation forced on; blank or unparsable text adds nothing.
	''' </summary>
	Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Sale_DT"
				crit.value = CDate(value)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = True
				crit.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Takes a DateTime, so there is no parsing and no blank check, and every call adds a
	''' criterion, including one for DateTime.MinValue if a caller passes an unset Date.
	''' </summary>
	Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' A lower bound from SetWhere_Sale_DT_GreaterThan and an upper bound from this setter are two
	''' separate criteria, whereas SetWhere_Sale_DT_Range produces a single between criterion.
	''' </summary>
	Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' The IsNull and IsNotNull setters for Sale_DT carry the "DateTime" tag with String.Empty in
	''' the value slot.
	''' </summary>
	Public Sub SetWhere_Sale_DT_IsNull()
		m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sale_DT_IsNotNull()
		m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The StoreName setters follow the text-column pattern; whitespace-only names are skipped and
	''' any other text is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_StoreName_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_StoreName_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_StoreName_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_StoreName_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_StoreName_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' ("Main", "EW") adds an EndsWith criterion on StoreName with the True flag; ("Main", "") adds
	''' plain equality through the "E" branch.
	''' </summary>
	Public Sub SetWhere_StoreName(ByVal value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("StoreName", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	Public Sub SetWhere_StoreName_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "StoreName"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_StoreName_IsNull()
		m_DataQuery.AddCriteria("StoreName", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_StoreName_IsNotNull()
		m_DataQuery.AddCriteria("StoreName", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Tax_YN is handled as free text: any non-blank value is accepted, with no check on its length
	''' or on which characters it holds.
	''' </summary>
	Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' With an empty or Nothing option the value is matched by plain equality, so ("Y", "") and
	''' ("Y", "E") add the same criterion.
	''' </summary>
	Public Sub SetWhere_Tax_YN(ByVal value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' A list such as {"Y", "N"} becomes the static in-values; a Nothing list throws on the Count
	''' read, while an empty one adds nothing.
	''' </summary>
	Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Tax_YN"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Tax_YN_IsNull()
		m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax_YN_IsNotNull()
		m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "-0" passes IsNumeric, but CDbl gives zero, so it is skipped like "0" and Account_Set_ID
	''' stays unfiltered.
	''' </summary>
	Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Text with a leading plus such as "+2" passes IsNumeric and is forwarded unchanged as the
	''' GreaterThan value.
	''' </summary>
	Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Account_Set_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Account_Set_ID_IsNull()
		m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Account_Set_ID_IsNotNull()
		m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Because zero is skipped, "0.00" adds no criterion, so this setter cannot select rows whose
	''' TaxableSales equals zero, while "19.99" adds TaxableSales = 19.99.
	''' </summary>
	Public Sub SetWhere_TaxableSales_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("TaxableSales", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' "0" adds TaxableSales &gt; 0, which the Equals setter would have ignored.
	''' </summary>
	Public Sub SetWhere_TaxableSales_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("TaxableSales", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_TaxableSales_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "TaxableSales"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_TaxableSales_IsNull()
		m_DataQuery.AddCriteria("TaxableSales", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_TaxableSales_IsNotNull()
		m_DataQuery.AddCriteria("TaxableSales", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Under a culture that uses a comma for grouping, "1,250.00" passes IsNumeric and CDec
	''' converts it to 1250.00, so NonTaxableSales = 1250.00 is added.
	''' </summary>
	Public Sub SetWhere_NonTaxableSales_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("NonTaxableSales", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	Public Sub SetWhere_NonTaxableSales_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("NonTaxableSales", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_NonTaxableSales_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "NonTaxableSales"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_NonTaxableSales_IsNull()
		m_DataQuery.AddCriteria("NonTaxableSales", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_NonTaxableSales_IsNotNull()
		m_DataQuery.AddCriteria("NonTaxableSales", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same guard chain as the other numeric Equals setters: blank, non-numeric and zero text add
	''' nothing, and everything else goes in as a Decimal.
	''' </summary>
	Public Sub SetWhere_Tax_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Tax_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	Public Sub SetWhere_Tax_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Tax_NR", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Tax_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Tax_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Tax_NR_IsNull()
		m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax_NR_IsNotNull()
		m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "4" adds Reg_Num_NR = 4 as a Decimal; "4a" fails IsNumeric and is dropped silently.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Reg_Num_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Reg_Num_NR_IsNull()
		m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Reg_Num_NR_IsNotNull()
		m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Cust_ID uses the same zero-skip rule, so a caller passing "0" for "no customer chosen" gets
	''' no Cust_ID criterion.
	''' </summary>
	Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Cust_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Cust_ID_IsNull()
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cust_ID_IsNotNull()
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "12" adds Cust_Group_ID = 12; since values are Decimals, "12.0" adds the same numeric value.
	''' </summary>
	Public Sub SetWhere_Cust_Group_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Cust_Group_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' As in the other GreaterThan setters, the text is forwarded unconverted with the "Decimal"
	''' tag.
	''' </summary>
	Public Sub SetWhere_Cust_Group_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Cust_Group_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Cust_Group_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Cust_Group_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Cust_Group_ID_IsNull()
		m_DataQuery.AddCriteria("Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cust_Group_ID_IsNotNull()
		m_DataQuery.AddCriteria("Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The Cust_Group_Name_TX setters follow the text-column pattern; plain Equals omits the fifth
	''' AddCriteria argument.
	''' </summary>
	Public Sub SetWhere_Cust_Group_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Cust_Group_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Cust_Group_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Cust_Group_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Cust_Group_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The code table is the same as SetWhere_Dept; ("Retail", "C") adds a Contains criterion on
	''' Cust_Group_Name_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Cust_Group_Name_TX(ByVal value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Group names in the list go into StaticInValues as given, without trimming or blank checks on
	''' individual entries.
	''' </summary>
	Public Sub SetWhere_Cust_Group_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Cust_Group_Name_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Cust_Group_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Cust_Group_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cust_Group_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Cust_Group_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The Account_Set_Name_TX setters mirror the other text columns; only the column string
	''' differs.
	''' </summary>
	Public Sub SetWhere_Account_Set_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Account_Set_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Account_Set_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Account_Set_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Account_Set_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' ("Main", "SW") adds StartsWith with the True flag; an unlisted code such as "S" matches no
	''' branch and adds nothing.
	''' </summary>
	Public Sub SetWhere_Account_Set_Name_TX(ByVal value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' As with every in-list setter here, the criterion is filled from DataQuery.NewQueryCriteria
	''' rather than added with AddCriteria.
	''' </summary>
	Public Sub SetWhere_Account_Set_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Account_Set_Name_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' The IsNull and IsNotNull setters for Account_Set_Name_TX take no input and use the "String"
	''' tag with String.Empty in the value slot.
	''' </summary>
	Public Sub SetWhere_Account_Set_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Account_Set_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Account_Set_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Account_Set_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

End Class
