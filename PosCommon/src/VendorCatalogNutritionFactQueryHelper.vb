' Adds filter criteria to the query object m_DataQuery, which this class uses but does not
' declare, so it comes from BaseQueryHelper; the class keeps no state of its own. Each column has
' its own group of SetWhere methods, and every call that gets past its input checks makes exactly
' one AddCriteria or NewQueryCriteria call on that shared object. Null, blank or unparsable input
' adds nothing and raises no error, so callers can pass raw form text straight through. Numeric
' columns parse with IsNumeric/CDec and date columns with IsDate/CDate before adding. Text columns
' keep the caller's string as given, untrimmed. IsNull methods add their criterion without any
' checks.
Imports GalriVik
''' <summary>
''' Criteria from several calls pile up on the same m_DataQuery, so one instance builds one filter;
''' calling two methods adds two criteria.
''' </summary>
Public Class VendorCatalogNutritionFactQueryHelper 
       Inherits BaseQueryHelper

	''' <summary>
	''' The checks are joined with AndAlso and the Nothing test comes first, so value.Trim is never
	''' called on a null reference. Blank text, text that is not a number, and any value equal to
	''' zero all add nothing. For example "0", "0.00" and "   " are skipped, while "17" adds a
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Vendor_Catalog_Nutrition_Facts_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsNumeric(value) _
			AndAlso CDbl(value) <> 0 Then
			' The string is turned into a Decimal here, so "17.50" reaches the query as the number
			' 17.5 with the "Decimal" type tag, not as text.
			m_DataQuery.AddCriteria("Vendor_Catalog_Nutrition_Facts_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals variant there is no zero test, so "0" adds a criterion. The raw string is
	''' passed as the value and only the "Decimal" tag marks it as numeric.
	''' </summary>
	Public Sub SetWhere_Vendor_Catalog_Nutrition_Facts_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Vendor_Catalog_Nutrition_Facts_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
		End If
	End Sub

	''' <summary>
	''' There is no input and no guard, so every call reaches AddCriteria; calling it twice makes
	''' two AddCriteria calls.
	''' </summary>
	Public Sub SetWhere_Vendor_Catalog_Nutrition_Facts_ID_IsNull()
		m_DataQuery.AddCriteria("Vendor_Catalog_Nutrition_Facts_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' The Trim is used only for the blank test. The string passed on keeps its spaces, so " A1 "
	''' is added as " A1 " with its spaces, not "A1". The plain Equals form omits the trailing flag
	''' that the other text operators pass.
	''' </summary>
	Public Sub SetWhere_Vendor_Num_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' The trailing True argument is passed here and by the StartsWith, EndsWith and EqualsNoCase
	''' forms, but not by plain Equals.
	''' </summary>
	Public Sub SetWhere_Vendor_Num_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Num_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Num_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	''' <summary>
	''' This is the same call as SetWhere_Vendor_Num_TX_Equals except for the trailing True
	''' argument, which is the only thing that tells the two apart in the query object.
	''' </summary>
	Public Sub SetWhere_Vendor_Num_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Picks one of the single-operator forms from a short code. "C" gives Contains, "E" or empty
	''' gives Equals, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals with the
	''' trailing True flag. Any other code, such as "X", falls through every branch and adds
	''' nothing. VB's string = treats Nothing as equal to an empty string, so a QueryOption of
	''' Nothing selects Equals.
	''' </summary>
	Public Sub SetWhere_Vendor_Num_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			' The option codes are compared as whole strings with =, so a code with extra
			' characters, such as "C ", matches no branch.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				' Only the literal "ENC" reaches this line, because an empty option has already
				' been caught by the "E" test above.
				m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' This adds a criterion for the column being null and takes no argument, so there is nothing
	''' to check.
	''' </summary>
	Public Sub SetWhere_Vendor_Num_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Num_TX", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' This column is tagged "String" and gets no numeric check, so text such as "5" and "5.0" are
	''' passed as different values even if they read the same as numbers.
	''' </summary>
	Public Sub SetWhere_Nutrition_Percentage_Value_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Percentage_Value_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			' The same Contains pattern as Vendor_Num_TX: the check is on the trimmed text, but
			' the untrimmed value is passed along with the trailing True flag.
			m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Percentage_Value_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Percentage_Value_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Percentage_Value_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The dispatch rules are the same as SetWhere_Vendor_Num_TX: an empty or Nothing option means
	''' Equals, and an unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Nutrition_Percentage_Value_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' This runs without any check, like the other IsNull methods.
	''' </summary>
	Public Sub SetWhere_Nutrition_Percentage_Value_TX_IsNull()
		m_DataQuery.AddCriteria("Nutrition_Percentage_Value_TX", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' This uses the same text-column pattern as Vendor_Num_TX_Equals; whitespace-only input is
	''' dropped and other input is passed as given.
	''' </summary>
	Public Sub SetWhere_Nutrition_Type_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Type_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Type_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Type_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Type_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The option codes work as in the other dispatchers. The blank-value check runs first, so a
	''' blank value adds nothing whatever QueryOption holds.
	''' </summary>
	Public Sub SetWhere_Nutrition_Type_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Nutrition_Type_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Type_TX_IsNull()
		m_DataQuery.AddCriteria("Nutrition_Type_TX", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' The "String" tag means this value goes to the query as text, with no conversion of any kind.
	''' </summary>
	Public Sub SetWhere_Nutrition_Value_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Value_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Value_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Value_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Value_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The code-to-operator mapping matches every other text column in this class, so changing one
	''' dispatcher without the others would make columns behave differently.
	''' </summary>
	Public Sub SetWhere_Nutrition_Value_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Nutrition_Value_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Nutrition_Value_TX_IsNull()
		m_DataQuery.AddCriteria("Nutrition_Value_TX", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' The text-column pattern is repeated for Serving_Size_Description_TX: a Nothing-first
	''' short-circuit, then a blank test on the trimmed copy.
	''' </summary>
	Public Sub SetWhere_Serving_Size_Description_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Serving_Size_Description_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Serving_Size_Description_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Serving_Size_Description_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Serving_Size_Description_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Dispatch is the same as the other text columns; "SW" and "EW" pass the trailing True flag,
	''' while "E" does not.
	''' </summary>
	Public Sub SetWhere_Serving_Size_Description_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Serving_Size_Description_TX_IsNull()
		m_DataQuery.AddCriteria("Serving_Size_Description_TX", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Although the column name suggests a count, it is tagged "String" here, so "2" is matched as
	''' text and not as a number.
	''' </summary>
	Public Sub SetWhere_Servings_Per_Container_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Servings_Per_Container_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Servings_Per_Container_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Servings_Per_Container_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Servings_Per_Container_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The dispatcher maps codes as elsewhere; an unlisted code such as "S" adds nothing and raises
	''' no error.
	''' </summary>
	Public Sub SetWhere_Servings_Per_Container_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Servings_Per_Container_TX_IsNull()
		m_DataQuery.AddCriteria("Servings_Per_Container_TX", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' IsDate guards CDate, so text that does not parse is skipped and never throws here. Both
	''' calls use the current culture's date rules. This path sets no truncation, so any time part
	''' of the parsed value goes into the comparison.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' This overload passes True for TruncDateField, so callers who use the two-argument form
	''' always get truncated comparisons.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' StartValue must be non-blank or nothing is added, even if EndValue is a valid date. The
	''' criterion is built by setting fields on the object NewQueryCriteria returns, not by
	''' AddCriteria, because AddCriteria as used here has no end value or truncation argument.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso _
            Not String.IsNullOrEmpty(StartValue.Trim) Then
			' When both ends parse, one BETWEEN criterion carries both values. IsDate returns
			' False for Nothing, so a missing EndValue drops through to the single-date branch
			' below.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.BETWEEN
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' This differs from SetWhere_Creat_DT_Equals only in building the criterion through
	''' NewQueryCriteria with TruncDate set to True, which AddCriteria here cannot express.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsDate(value) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(value)
				.op = DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' The parameter is a DateTime, not a String, so there is no parse step or check. Passing
	''' Nothing from VB gives DateTime.MinValue, which still adds a criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
	End Sub

	''' <summary>
	''' This has no guard, so it always adds a null test on Creat_DT under the "DateTime" tag.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Creat_BY follows the text-column pattern: it is checked only for being Nothing or blank,
	''' then passed exactly as given.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The dispatcher rules are as for Vendor_Num_TX; a Nothing or empty QueryOption gives the
	''' plain Equals form without the trailing flag.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' This always adds the null criterion for Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' This mirrors SetWhere_Creat_DT_Equals for Mod_DT, including the culture-dependent parse and
	''' the lack of truncation.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' The two-argument form defaults TruncDateField to True, the same as the Creat_DT overload.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' The logic is the same as the Creat_DT range: a blank start adds nothing, a valid start with
	''' a valid end gives BETWEEN, and a valid start alone gives equality.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso _
			Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.BETWEEN
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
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

	''' <summary>
	''' Equality on Mod_DT is built through NewQueryCriteria so that TruncDate can be set to True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsDate(value) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(value)
				.op = DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' The value is taken as a DateTime, so it skips IsDate; any value, including
	''' DateTime.MinValue, adds a criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Mod_BY is handled like Creat_BY, with a blank check and the untrimmed value passed to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Codes map as in every other dispatcher; unknown codes add nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Activ_YN gets the full set of text operators, and the value is not limited to any fixed set
	''' of letters, so any non-blank text is accepted.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The dispatcher works the same way here; "ENC" passes the trailing True flag, while "E" or an
	''' empty option does not.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" _
                Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' This is the same numeric guard as Vendor_Catalog_Nutrition_Facts_ID_Equals: zero is rejected
	''' and the value is converted with CDec, so "42" becomes the Decimal 42.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsNumeric(value) _
			AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Zero is accepted here, and the original string, not a Decimal, is passed with the "Decimal"
	''' tag.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso _
			Not String.IsNullOrEmpty(value.Trim) _
			AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
		End If
	End Sub

	''' <summary>
	''' This adds the null criterion for Vendor_ID every time it is called, with no checks.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_IsNull()
		m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
	End Sub

End Class
