' Builds filter criteria for a query over web variant rows, one public method per column and
' comparison. Every SetWhere method writes into the query object inherited from BaseQueryHelper,
' reached as m_DataQuery or through the DataQuery property, so criteria pile up on one shared
' object across calls. Numeric ID and order columns are tagged "Decimal", text and code columns
' "String", and Creat_DT and Mod_DT "DateTime". Most setters return without touching the query
' when their input is Nothing, blank or unparsable, so callers can pass optional search fields
' straight through. The option-code setters map a short code such as "C" or "SW" to one of the
' fixed-comparison calls.
Imports GalriVik

''' <summary>
''' Holds no state of its own; every method only adds to the inherited query, so one instance
''' collects the filters for a single query.
''' </summary>
Public Class V_WebVariantsQueryHelper
	Inherits BaseQueryHelper

	''' <summary>
	''' Only runs the base constructor; any creation of the shared query object happens there.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' Rejects Nothing, blank, non-numeric and zero input before converting. Because OrElse
	''' short-circuits, CDbl runs only after IsNumeric has accepted the text, so a value such as
	''' "abc" returns quietly instead of throwing. The text "0.00" passes IsNumeric but CDbl gives
	''' 0, so no criterion is added; "12" becomes the Decimal 12 and is compared for equality.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Unlike the Equals setter, zero is accepted here, so "0" adds Web_Variant_ID &gt; 0. The text
	''' itself is passed as the value with the "Decimal" type name instead of a CDec result.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' values must not be Nothing, since Count is read before anything else; an empty list adds
	''' nothing. The criterion comes from NewQueryCriteria and is filled in place with column,
	''' InQuery operator and the list. It is never passed to AddCriteria and gets no DataType,
	''' unlike the AddCriteria-based setters.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_ID"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Takes no input and always adds a criterion; String.Empty fills the value slot because IsNull
	''' compares against no value.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Same shape as the IsNull setter with the isNotNull operator; each call invokes AddCriteria
	''' again.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_ID", String.Empty, "Decimal", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Blankness is tested on the trimmed text, but the untrimmed value is what gets stored, so "
	''' 012 " is compared with its spaces intact. Only whitespace-only or empty text is skipped.
	''' </summary>
	Public Overloads Sub SetWhere_UPC_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Passes a trailing True that the plain Equals setter leaves out; Contains, StartsWith,
	''' EndsWith and EqualsNoCase all add it for this column.
	''' </summary>
	Public Overloads Sub SetWhere_UPC_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Differs from SetWhere_UPC_TX_Equals only by the trailing True argument to AddCriteria.
	''' </summary>
	Public Overloads Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Chooses the comparison from a code: "C" contains, "E" or empty equals, "SW" starts with,
	''' "EW" ends with, "ENC" equals with the extra True flag. Any other code adds nothing. A
	''' Nothing QueryOption compares equal to String.Empty under the Visual Basic = operator, so it
	''' takes the plain equals path.
	''' </summary>
	Public Overloads Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Entries are used as given, with no trimming, blank check or de-duplication; a Nothing list
	''' throws when Count is read.
	''' </summary>
	Public Overloads Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "UPC_TX"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds an unconditional null test on UPC_TX; the String.Empty value is a placeholder required
	''' by the AddCriteria signature.
	''' </summary>
	Public Overloads Sub SetWhere_UPC_TX_IsNull()
		m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_UPC_TX_IsNotNull()
		m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Negative numbers are allowed because only zero is excluded: "-3" passes IsNumeric, CDbl
	''' gives -3, and CDec(-3) is stored. Blank or "0" input leaves the query unchanged.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Parent_Item_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' The GreaterThan form keeps zero, so "0" filters Web_Variant_Parent_Item_ID &gt; 0, while the
	''' Equals form would ignore "0".
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Parent_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Same in-place criterion pattern as the other IN_List setters; the list's entries are strings
	''' even though the column is handled as Decimal elsewhere.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Parent_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Parent_Item_ID"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Parent_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Parent_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Equality without the trailing True flag; whitespace-only names are skipped, but leading or
	''' trailing spaces in a real name are kept.
	''' </summary>
	Public Overloads Sub SetWhere_Parent_Name_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Parent_Name_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Parent_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Parent_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Parent_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Parent_Name_TX: ("Blue", "SW") adds a StartsWith criterion with the True
	''' flag, ("Blue", "") adds plain equality, and ("Blue", "X") adds nothing because no branch
	''' matches.
	''' </summary>
	Public Overloads Sub SetWhere_Parent_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Parent_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds an InQuery criterion for Parent_Name_TX from the list as given; an empty list leaves
	''' the query unchanged.
	''' </summary>
	Public Overloads Sub SetWhere_Parent_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Parent_Name_TX"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Parent_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Parent_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Parent_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Parent_Name_TX", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Codes are treated as text, so "01" and "1" are different values here; no numeric check is
	''' made.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' The Contains variant passes the True flag just like the other partial-match setters.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same code table as the other option setters; the value guard runs first, so a blank value
	''' with any code adds nothing.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Type_CD(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A list holding only blank strings still has a positive Count and therefore still adds a
	''' criterion.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Ref_Variant_Type_CD"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Variant_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Type_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Variant_Type_CD", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Same guards as the other ID Equals setters: "7.5" passes and is stored as the Decimal 7.5;
	''' "0" and "x" are both ignored.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Image_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Image_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' The raw text goes to AddCriteria as the value, so "7.50" is stored as typed rather than as a
	''' number.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Image_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Image_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' The column gets an InQuery criterion with no numeric check on the list entries.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Image_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Image_ID"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Image_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Image_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Image_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Image_ID", String.Empty, "Decimal", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Plain equality on Web_Variant_Option_TX; only Nothing, empty and whitespace-only values are
	''' skipped.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' The ElseIf chain is tested top to bottom, so only the first matching code adds a criterion
	''' and a single call never adds two.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Builds the InQuery criterion in place through the DataQuery property instead of m_DataQuery.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Option_TX"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option_TX_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Option_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option_TX_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Option_TX", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' A zero order number can never be matched through this setter because "0" is discarded;
	''' SetWhere_Web_Variant_Order_NR_IN_List with "0" in the list does reach such rows.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Order_NR_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Order_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' "0" is kept here, so Web_Variant_Order_NR &gt; 0 can be requested even though equality to
	''' zero cannot.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Order_NR_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Order_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Values are compared as given by the list; numeric text is not converted.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Order_NR_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Order_NR"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Order_NR_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Order_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Order_NR_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Order_NR", String.Empty, "Decimal", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' IsDate guards CDate, so text that cannot be read as a date under the current culture returns
	''' without throwing. A date-only text converts to midnight of that day, and since TruncDate is
	''' not set here, the time part of the stored value takes part in the comparison.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Defaults TruncDateField to True, so range filters from this overload are built with date
	''' truncation switched on.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' A missing start value ends the call at once, even when EndValue holds a valid date; a start
	''' that is not a date also adds nothing, because neither branch below matches.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
			Return
		End If

		' Both ends parse, so a single Between criterion is built with both dates and the
		' truncation flag; DataType is not set in this branch.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			criteria.colname = "Creat_DT"
			criteria.value = CDate(StartValue)
			criteria.Endvalue = CDate(EndValue)
			criteria.op = DataqueryOps.Between
			criteria.TruncDate = TruncDateField
		ElseIf IsDate(StartValue) Then
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			criteria.colname = "Creat_DT"
			criteria.value = CDate(StartValue)
			criteria.op = DataqueryOps._Equals
			criteria.TruncDate = TruncDateField
			criteria.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Same criterion as the single-date branch of the range setter, with TruncDate forced to True
	''' instead of taken from a parameter.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then
			Return
		End If
		Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
		criteria.colname = "Creat_DT"
		criteria.value = CDate(value)
		criteria.op = DataqueryOps._Equals
		criteria.TruncDate = True
		criteria.DataType = "DateTime"
	End Sub

	''' <summary>
	''' No validation, because a Date parameter is always a value; passing Nothing gives
	''' Date.MinValue.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Passes the Date unchanged with the LessThan operator; no truncation flag is set.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Adds a null test with a String.Empty placeholder, typed "DateTime".
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Plain equality on Creat_BY with the untrimmed value.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains on Creat_BY with the trailing True flag.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Creat_BY; a Nothing code is treated like an empty one and yields plain
	''' equality.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A Nothing list throws at Count; an empty list adds nothing.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Creat_BY"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Same guard and conversion as the Creat_DT Equals setter, applied to Mod_DT.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards with TruncDateField set to True.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' With StartValue a valid date and EndValue "", the first test fails and the equality branch
	''' adds Mod_DT = start with truncation as requested; with both valid, a Between criterion is
	''' built instead.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
			Return
		End If

		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			criteria.colname = "Mod_DT"
			criteria.value = CDate(StartValue)
			criteria.Endvalue = CDate(EndValue)
			criteria.op = DataqueryOps.Between
			criteria.TruncDate = TruncDateField
		ElseIf IsDate(StartValue) Then
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			criteria.colname = "Mod_DT"
			criteria.value = CDate(StartValue)
			criteria.op = DataqueryOps._Equals
			criteria.TruncDate = TruncDateField
			criteria.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Equality on Mod_DT with TruncDate forced to True and DataType set explicitly, because the
	''' criterion is filled in place rather than through AddCriteria.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then
			Return
		End If
		Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
		criteria.colname = "Mod_DT"
		criteria.value = CDate(value)
		criteria.op = DataqueryOps._Equals
		criteria.TruncDate = True
		criteria.DataType = "DateTime"
	End Sub

	''' <summary>
	''' Takes a Date directly, so no parsing or blank check happens here.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Strict LessThan on Mod_DT with the given Date.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	Public Overloads Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Plain equality on Mod_BY; values differing only in letter case are distinct under this
	''' setter unless the query applies its own rules.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Mod_BY, with the same order of tests as the other option setters.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds an InQuery criterion for Mod_BY from the list as given.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Mod_BY"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Treats Activ_YN as free text; "Y" and "y" are passed through unchanged and no check
	''' restricts the value to particular letters.
	''' </summary>
	Public Overloads Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Activ_YN; for example ("Y", "E") adds plain equality and ("Y", "ENC") adds
	''' equality with the True flag.
	''' </summary>
	Public Overloads Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A list such as {"Y", "N"} becomes one InQuery criterion on Activ_YN.
	''' </summary>
	Public Overloads Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Activ_YN"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Zero and non-numeric input are dropped; "15" is stored as the Decimal 15.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Child_Item_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' The text is forwarded as typed, and "0" is accepted.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Child_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery criterion built in place for Web_Variant_Child_Item_ID.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Child_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Child_Item_ID"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Child_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Child_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", String.Empty, "Decimal", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Plain equality on Child_Name_TX with the value as typed.
	''' </summary>
	Public Overloads Sub SetWhere_Child_Name_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Child_Name_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Child_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Child_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Child_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Child_Name_TX; a code outside the five handled ones adds no criterion.
	''' </summary>
	Public Overloads Sub SetWhere_Child_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Child_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds an InQuery criterion for Child_Name_TX with no validation of the list entries.
	''' </summary>
	Public Overloads Sub SetWhere_Child_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Child_Name_TX"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Child_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Child_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Child_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Child_Name_TX", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Text equality on Ref_Variant_Option2_Type_CD; blank values are skipped.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Ref_Variant_Option2_Type_CD with the same branch order as the other option
	''' setters.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' An empty list leaves the query unchanged; otherwise a single InQuery criterion holds all
	''' entries.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Ref_Variant_Option2_Type_CD"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option2_Type_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Plain equality on Web_Variant_Option2_TX, keeping any surrounding spaces in the value.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Web_Variant_Option2_TX; "EW" maps to EndsWith with the True flag.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option2_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds an InQuery criterion for Web_Variant_Option2_TX.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Option2_TX"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Option2_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option2_TX_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Option2_TX", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Text equality on Ref_Variant_Option3_Type_CD with no format check on the code.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Ref_Variant_Option3_Type_CD; "C" adds a Contains criterion with the True
	''' flag.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds an InQuery criterion for Ref_Variant_Option3_Type_CD; a Nothing list throws at Count.
	''' </summary>
	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Ref_Variant_Option3_Type_CD"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Ref_Variant_Option3_Type_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Plain equality on Web_Variant_Option3_TX.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.Contains, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Code dispatch for Web_Variant_Option3_TX; the value guard runs before the code is looked at.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option3_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds an InQuery criterion for Web_Variant_Option3_TX from the list as given.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Option3_TX"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Option3_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Option3_TX_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Option3_TX", String.Empty, "String", DataqueryOps.isNotNull)
	End Sub

	''' <summary>
	''' Same zero and non-numeric filtering as the other ID Equals setters; "-1" is kept, "0" is
	''' dropped.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Link_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Accepts any numeric text, including "0" and negatives, and forwards it unconverted.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Link_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
			Return
		End If
		m_DataQuery.AddCriteria("Web_Variant_Link_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery criterion for Web_Variant_Link_ID built in place via NewQueryCriteria.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Link_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then
			Return
		End If
		Dim criteria As DataQueryCriteria = (Me.DataQuery.NewQueryCriteria)
		criteria.colname = "Web_Variant_Link_ID"
		criteria.op = DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	Public Overloads Sub SetWhere_Web_Variant_Link_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Variant_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Unconditional not-null test on Web_Variant_Link_ID; repeated calls invoke AddCriteria again
	''' each time.
	''' </summary>
	Public Overloads Sub SetWhere_Web_Variant_Link_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Variant_Link_ID", String.Empty, "Decimal", DataqueryOps.isNotNull)
	End Sub

End Class
