' Builds the WHERE filters for lot records on the query object inherited from
' GalriVik.BaseQueryHelper, with one group of SetWhere methods per column. Most setters first
' check the raw text: Nothing, blank, non-numeric or non-date input adds no filter, so callers can
' pass form values unchecked. Passing checks leads to one of two paths: a single
' m_DataQuery.AddCriteria call with column, value, type name and operator, or criteria taken from
' NewQueryCriteria and set up through their properties. Criteria pile up in the order the setters
' are called, and nothing here clears them. With Option Strict Off, the assignments of Integer,
' String and Date values to the criteria's value properties compile without explicit casts.
Option Strict Off
Option Explicit On

Imports GalriVik


''' <summary>
''' Filters accumulate on the inherited m_DataQuery and DataQuery members for as long as the
''' instance is used. Calling the same setter twice makes two separate calls into the query object.
''' </summary>
Public Class V_LotQueryHelper
	Inherits GalriVik.BaseQueryHelper
	
	''' <summary>
	''' Groups three Store_ID tests: the given store, store 0, and a null store. A value of "0",
	''' "0.0" or any blank or non-numeric text adds none of them.
	''' </summary>
	Public Sub SetWhere_Store_ID_OR_ALL_STORES_Equals(ByVal value As String)
		' AndAlso short-circuits, so CDbl only runs on text that IsNumeric accepted. For example,
		' "abc" stops at IsNumeric without raising a conversion error.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
			' The first criterion opens the parenthesis and compares against the caller's text
			' exactly as given, not a converted number.
			Dim dqc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			dqc1.colname = "Store_ID"
			dqc1.value = value
			dqc1.op = GalriVik.DataqueryOps._Equals
			dqc1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
			dqc1.StartParen = True
			
			' The second criterion has no parenthesis flags and compares against the Integer 0. It
			' sits between the opening and closing criteria.
			Dim dqc0 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			dqc0.colname = "Store_ID"
			dqc0.value = CInt(0)
			dqc0.op = GalriVik.DataqueryOps._Equals
			dqc0.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
			
			' The third criterion takes no value because it tests for null. It carries EndParen,
			' which closes the group opened by the first criterion, and its condition is _And
			' where the first two use _Or.
			Dim dqc2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			dqc2.colname = "Store_ID"
			dqc2.op = GalriVik.DataqueryOps.IsNull
			dqc2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
			dqc2.EndParen = True

		End If
	End Sub
	''' <summary>
	''' Reading Count on a Nothing list raises NullReferenceException. An empty list adds no
	''' criterion at all.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_Item_IDs(ByVal Items_IDs as Generic.List(Of String))
		If Items_IDs.Count > 0 Then
		
		' The IN test receives its operands as text in NamedSubQuery rather than through the value
		' property.
		Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
		dqc.colname = "Item_ID"
		dqc.op = GalriVik.DataqueryOps.InQuery
		
		Dim SubQueryValue As String = string.Empty
		' Skips IDs that are not numeric and writes the rest in invariant culture: {"12", "15"}
		' becomes "12, 15".
		For each tmpval as String in Items_IDs
			' Entries such as "abc", "" or Nothing fail IsNumeric and are dropped without error.
			If Not IsNumeric(tmpval) Then Continue For
			' The test looks at the text built so far, so skipped entries add no separator.
			If Not SubQueryValue = string.Empty Then
				SubQueryValue &= ", "
			End If
			' Converting through Decimal and writing with the invariant culture always uses '.' as
			' the separator. Under a culture with a decimal comma, "12,5" passes IsNumeric and is
			' written as "12.5". An entry like "1E30" passes IsNumeric but overflows CDec and
			' throws OverflowException.
			SubQueryValue &= CDec(tmpval).ToString(Globalization.CultureInfo.InvariantCulture)
		next
		
		' If every entry was skipped, the text "NULL" is used, so NamedSubQuery is never left
		' empty. For example, {"x", ""} produces "NULL".
		If SubQueryValue = string.Empty Then SubQueryValue = "NULL"
		dqc.NamedSubQuery = SubQueryValue
		dqc.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
		
	End If
	End Sub
	

	''' <summary>
	''' The value is sent as a Decimal, so "007" and "7" both become 7. Zero is rejected by the CDbl
	''' check. "1E30" passes IsNumeric and CDbl but throws OverflowException in CDec.
	''' </summary>
	Public Sub SetWhere_Lot_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Lot_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' Unlike the equality setter, zero is accepted and the original text is passed unconverted. So
	''' "0" adds a Lot_ID greater-than criterion with the value "0".
	''' </summary>
	Public Sub SetWhere_Lot_ID_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then m_DataQuery.AddCriteria("Lot_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	''' <summary>
	''' Always adds the criterion, with no input to check. String.Empty only fills the value
	''' argument that AddCriteria requires.
	''' </summary>
	Public Sub SetWhere_Lot_ID_IsNull()
		m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' The blank check trims, but the untrimmed text is what gets compared. " A1 " is sent with its
	''' spaces, while "   " adds nothing.
	''' </summary>
	Public Sub SetWhere_Lot_Name_TX_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains, StartsWith, EndsWith and the NoCase variant all pass a trailing True to
	''' AddCriteria, which the plain equality setter omits.
	''' </summary>
	Public Sub SetWhere_Lot_Name_TX_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	Public Sub SetWhere_Lot_Name_TX_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	
	Public Sub SetWhere_Lot_Name_TX_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	''' <summary>
	''' Differs from SetWhere_Lot_Name_TX_Equals only by the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Lot_Name_TX_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Chooses the operator from a short code: "C" for Contains, "E" or empty for Equals, "SW" for
	''' StartsWith, "EW" for EndsWith, "ENC" for the NoCase equality. Any other code adds nothing.
	''' </summary>
	Public Sub SetWhere_Lot_Name_TX(ByVal value as String, ByVal QueryOption As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then 
			If QueryOption = "C" Then 
				m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then 
				m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Unconditional null test on Lot_Name_TX. It can be combined with other setters since each
	''' adds its own criterion.
	''' </summary>
	Public Sub SetWhere_Lot_Name_TX_IsNull() 
		m_DataQuery.AddCriteria("Lot_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' Same guard as the Lot_ID equality setter: "0" adds nothing and the text is converted with
	''' CDec before being sent.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' Zero passes here, so "0" filters for Vendor_ID above zero, with the value passed as text.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	''' <summary>
	''' Always adds the Vendor_ID null test.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_IsNull()
		m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' IsDate and CDate read the text in the current culture, and the full date and time is kept. A
	''' value without a time part becomes midnight of that day.
	''' </summary>
	Public Sub SetWhere_Receipt_DT_Equals(ByVal value As String) 
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then m_DataQuery.AddCriteria("Receipt_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

       End Sub

       ''' <summary>
       ''' Receipt_DT Range Check
       ''' </summary>
       ''' <param name="StartValue">String: equalsTo</param>
       ''' <param name="EndValue">String: equalsTo</param>
       ''' <remarks>Default Strip Dates to Date Only (ie Midnight)</remarks>
       Public Sub SetWhere_Receipt_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
           ' The two-argument form always asks for date-only comparison by passing True.
           SetWhere_Receipt_DT_Range(StartValue, EndValue, True)
       End Sub
       ''' <summary>
       ''' Receipt_DT Range Check
       ''' </summary>
       ''' <param name="StartValue">String: equalsTo</param>
       ''' <param name="EndValue">String: equalsTo</param>
       ''' <param name="TruncDateField">Strip Time component and compare on DatePortion Only</param>
       Public Sub SetWhere_Receipt_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
           ' The start value is required: a blank start adds nothing, even when the end is a valid
           ' date.
           If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
               ' had both Dates
               If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                   Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                   dqc0.colname = "Receipt_DT"
                   dqc0.value = CDate(StartValue)
                   dqc0.Endvalue = CDate(EndValue)
                   ' Start and end go in as given. A start later than the end is not swapped.
                   dqc0.op = GalriVik.DataqueryOps.Between
                   dqc0.TruncDate = TruncDateField
               ElseIf (IsDate(StartValue)) Then
                   Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                   dqc0.colname = "Receipt_DT"
                   dqc0.value = CDate(StartValue)
                   dqc0.op = GalriVik.DataqueryOps._Equals
                   dqc0.TruncDate = TruncDateField
				
                   dqc0.DataType = "DateTime"
               End If
           End If
       End Sub
	''' <summary>
	''' Builds one equality criterion with TruncDate forced on, matching the single-date branch of
	''' the range method when TruncDateField is True.
	''' </summary>
	Public Sub SetWhere_Receipt_DT_DateTrunc(ByVal value As String) 
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
			Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			dqc0.colname = "Receipt_DT"
			dqc0.value = CDate(value)
			dqc0.op = GalriVik.DataqueryOps._Equals
			dqc0.TruncDate = True
			dqc0.DataType = "DateTime"
		End If
	End Sub
	
	''' <summary>
	''' Takes a DateTime, so there is no text to check. Passing Nothing gives DateTime.MinValue, and
	''' the criterion is still added.
	''' </summary>
	Public Sub SetWhere_Receipt_DT_GreaterThan(ByVal value As DateTime) 
		m_DataQuery.AddCriteria("Receipt_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	''' <summary>
	''' Always adds the Receipt_DT null test, with String.Empty as a placeholder value.
	''' </summary>
	Public Sub SetWhere_Receipt_DT_IsNull()
		m_DataQuery.AddCriteria("Receipt_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' "0.00" gives CDbl zero and adds nothing, so a zero cost cannot be matched here. Negative
	''' values such as "-5" pass.
	''' </summary>
	Public Sub SetWhere_Lot_Cost_NR_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Lot_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' "0" is accepted here, giving a cost-above-zero filter with the text "0" as its value.
	''' </summary>
	Public Sub SetWhere_Lot_Cost_NR_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then m_DataQuery.AddCriteria("Lot_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	''' <summary>
	''' Unconditional null test on Lot_Cost_NR.
	''' </summary>
	Public Sub SetWhere_Lot_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Lot_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' Only blankness is checked, so any text, such as "Y", "N" or "yes", is sent as given.
	''' </summary>
	Public Sub SetWhere_Lot_Completed_YN_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' A Contains match on a one-letter flag column: "Y" matches any stored text holding that
	''' letter.
	''' </summary>
	Public Sub SetWhere_Lot_Completed_YN_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	''' <summary>
	''' The value is passed untrimmed, with the trailing True, using the StartsWith operator.
	''' </summary>
	Public Sub SetWhere_Lot_Completed_YN_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	
	''' <summary>
	''' Same pattern as StartsWith, with the EndsWith operator.
	''' </summary>
	Public Sub SetWhere_Lot_Completed_YN_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	''' <summary>
	''' Only the trailing True separates this from SetWhere_Lot_Completed_YN_Equals.
	''' </summary>
	Public Sub SetWhere_Lot_Completed_YN_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Uses the same option codes as the Lot_Name_TX dispatcher. For example, ("Y", "SW") adds a
	''' StartsWith criterion and ("Y", "X") adds nothing.
	''' </summary>
	Public Sub SetWhere_Lot_Completed_YN(ByVal value as String, ByVal QueryOption As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then 
			If QueryOption = "C" Then 
				m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then 
				m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Unconditional null test on Lot_Completed_YN.
	''' </summary>
	Public Sub SetWhere_Lot_Completed_YN_IsNull() 
		m_DataQuery.AddCriteria("Lot_Completed_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' Adds a single Store_ID criterion, with none of the store-0 or null alternatives that
	''' SetWhere_Store_ID_OR_ALL_STORES_Equals groups in.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' Zero is allowed, and the text goes through unconverted.
	''' </summary>
	Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	''' <summary>
	''' Always adds the Store_ID null test.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
       ''' <summary>
       ''' The value goes to AddCriteria untrimmed, after only a trimmed blank check.
       ''' </summary>
       Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
       End Sub

       ''' <summary>
       ''' Contains with the trailing True. For example, "ad" matches any Creat_BY containing those
       ''' letters.
       ''' </summary>
       Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
       End Sub
       
       ''' <summary>
       ''' StartsWith on Creat_BY, with the trailing True.
       ''' </summary>
       Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
       End Sub
       
       ''' <summary>
       ''' EndsWith on Creat_BY, with the trailing True.
       ''' </summary>
       Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
       End Sub
       
       ''' <summary>
       ''' Equality with the trailing True, otherwise identical to SetWhere_Creat_BY_Equals.
       ''' </summary>
       Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
       End Sub
       
       ''' <summary>
       ''' Uses the same option codes as the other dispatchers. A blank value adds nothing whatever
       ''' the option is.
       ''' </summary>
       Public Sub SetWhere_Creat_BY(ByVal value as String, ByVal QueryOption As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then 
               If QueryOption = "C" Then 
		        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
               ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
		        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
               ElseIf QueryOption = "SW" Then 
		        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
               ElseIf QueryOption = "EW" Then 
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
               ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
               End If
           End If
       End Sub
       
       ''' <summary>
       ''' Unconditional null test on Creat_BY.
       ''' </summary>
       Public Sub SetWhere_Creat_BY_IsNull() 
           m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
           
       End Sub
       
       ''' <summary>
       ''' The converted date keeps any time given. For example, text with a time part only matches
       ''' that exact moment.
       ''' </summary>
       Public Sub SetWhere_Creat_DT_Equals(ByVal value As String) 
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

       End Sub

       ''' <summary>
       ''' Creat_DT Range Check
       ''' </summary>
       ''' <param name="StartValue">String: equalsTo</param>
       ''' <param name="EndValue">String: equalsTo</param>
       ''' <remarks>Default Strip Dates to Date Only (ie Midnight)</remarks>
       Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
           ' Defaults the comparison to date-only by passing True.
           SetWhere_Creat_DT_Range(StartValue, EndValue, True)
       End Sub
       ''' <summary>
       ''' Creat_DT Range Check
       ''' </summary>
       ''' <param name="StartValue">String: equalsTo</param>
       ''' <param name="EndValue">String: equalsTo</param>
       ''' <param name="TruncDateField">Strip Time component and compare on DatePortion Only</param>
       Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
           ' A blank start ends the method with no criterion, whatever EndValue holds.
           If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
               ' had both Dates
               If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                   Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                   dqc0.colname = "Creat_DT"
                   dqc0.value = CDate(StartValue)
                   dqc0.Endvalue = CDate(EndValue)
                   dqc0.op = GalriVik.DataqueryOps.Between
                   dqc0.TruncDate = TruncDateField
               ElseIf (IsDate(StartValue)) Then
                   Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                   dqc0.colname = "Creat_DT"
                   dqc0.value = CDate(StartValue)
                   dqc0.op = GalriVik.DataqueryOps._Equals
                   dqc0.TruncDate = TruncDateField
				
                   dqc0.DataType = "DateTime"
               End If
           End If
       End Sub
       ''' <summary>
       ''' Builds one equality criterion on Creat_DT with TruncDate forced on, taken from
       ''' NewQueryCriteria rather than passed to AddCriteria.
       ''' </summary>
       Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String) 
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
               Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
               dqc0.colname = "Creat_DT"
               dqc0.value = CDate(value)
               dqc0.op = GalriVik.DataqueryOps._Equals
               dqc0.TruncDate = True
               dqc0.DataType = "DateTime"
           End If
       End Sub
       
       ''' <summary>
       ''' No checks on the value, so DateTime.MinValue is sent as is.
       ''' </summary>
       Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime) 
           m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
       End Sub
       
       ''' <summary>
       ''' Unconditional null test on Creat_DT.
       ''' </summary>
       Public Sub SetWhere_Creat_DT_IsNull()
           m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
           
       End Sub
       
       ''' <summary>
       ''' Mod_BY setters follow the same rule: a trimmed blank check, with the original text sent
       ''' on.
       ''' </summary>
       Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
       End Sub

       ''' <summary>
       ''' Contains on Mod_BY, with the trailing True.
       ''' </summary>
       Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
       End Sub
       
       ''' <summary>
       ''' StartsWith on Mod_BY, with the trailing True.
       ''' </summary>
       Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
       End Sub
       
       ''' <summary>
       ''' EndsWith on Mod_BY, with the trailing True.
       ''' </summary>
       Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
       End Sub
       
       ''' <summary>
       ''' Equality plus the trailing True.
       ''' </summary>
       Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
       End Sub
       
       ''' <summary>
       ''' "C", "E" or empty, "SW", "EW" and "ENC" choose the operator. Unknown codes add nothing.
       ''' </summary>
       Public Sub SetWhere_Mod_BY(ByVal value as String, ByVal QueryOption As String)
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then 
               If QueryOption = "C" Then 
		        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
               ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
		        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
               ElseIf QueryOption = "SW" Then 
		        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
               ElseIf QueryOption = "EW" Then 
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
               ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
               End If
           End If
       End Sub
       
       ''' <summary>
       ''' Unconditional null test on Mod_BY.
       ''' </summary>
       Public Sub SetWhere_Mod_BY_IsNull() 
           m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
           
       End Sub
       
       ''' <summary>
       ''' Text that IsDate rejects in the current culture adds nothing rather than raising an
       ''' error.
       ''' </summary>
       Public Sub SetWhere_Mod_DT_Equals(ByVal value As String) 
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

       End Sub

       ''' <summary>
       ''' Mod_DT Range Check
       ''' </summary>
       ''' <param name="StartValue">String: equalsTo</param>
       ''' <param name="EndValue">String: equalsTo</param>
       ''' <remarks>Default Strip Dates to Date Only (ie Midnight)</remarks>
       Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
           ' The two-argument form delegates with TruncDateField set to True.
           SetWhere_Mod_DT_Range(StartValue, EndValue, True)
       End Sub
       ''' <summary>
       ''' Mod_DT Range Check
       ''' </summary>
       ''' <param name="StartValue">String: equalsTo</param>
       ''' <param name="EndValue">String: equalsTo</param>
       ''' <param name="TruncDateField">Strip Time component and compare on DatePortion Only</param>
       Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
           ' The start must be non-blank before either date is examined.
           If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
               ' had both Dates
               If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                   Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                   dqc0.colname = "Mod_DT"
                   dqc0.value = CDate(StartValue)
                   dqc0.Endvalue = CDate(EndValue)
                   dqc0.op = GalriVik.DataqueryOps.Between
                   dqc0.TruncDate = TruncDateField
               ElseIf (IsDate(StartValue)) Then
                   Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                   dqc0.colname = "Mod_DT"
                   dqc0.value = CDate(StartValue)
                   dqc0.op = GalriVik.DataqueryOps._Equals
                   dqc0.TruncDate = TruncDateField
				
                   dqc0.DataType = "DateTime"
               End If
           End If
       End Sub
       ''' <summary>
       ''' A forced date-only equality on Mod_DT, built through the criterion's properties.
       ''' </summary>
       Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String) 
           If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
               Dim dqc0 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
               dqc0.colname = "Mod_DT"
               dqc0.value = CDate(value)
               dqc0.op = GalriVik.DataqueryOps._Equals
               dqc0.TruncDate = True
               dqc0.DataType = "DateTime"
           End If
       End Sub
       
       ''' <summary>
       ''' Accepts any DateTime without checks.
       ''' </summary>
       Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime) 
           m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
       End Sub
       
       ''' <summary>
       ''' Unconditional null test on Mod_DT.
       ''' </summary>
       Public Sub SetWhere_Mod_DT_IsNull()
           m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
           
       End Sub
       
	''' <summary>
	''' Any non-blank text is compared exactly as passed, spaces included.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	''' <summary>
	''' StartsWith with the trailing True.
	''' </summary>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	
	''' <summary>
	''' EndsWith with the trailing True.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	''' <summary>
	''' Equality with the trailing True.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Mapping codes and blank handling match the other text dispatchers in this class.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value as String, ByVal QueryOption As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then 
			If QueryOption = "C" Then 
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then 
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Unconditional null test on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull() 
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	''' <summary>
	''' Vendor_Name_TX equality, skipped for Nothing or whitespace-only text.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains with the trailing True. For example, "co" matches any name with those letters
	''' inside.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	''' <summary>
	''' StartsWith with the trailing True.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	
	''' <summary>
	''' EndsWith with the trailing True.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	''' <summary>
	''' Equality with the trailing True.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' An option that matches no code, such as "X", leaves the query unchanged.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value as String, ByVal QueryOption As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then 
			If QueryOption = "C" Then 
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then 
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Unconditional null test on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull() 
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' Nonzero numeric text is converted with CDec and sent as a Decimal. "0" and non-numeric text
	''' add nothing.
	''' </summary>
	Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' Accepts zero and sends the raw text.
	''' </summary>
	Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	''' <summary>
	''' Always adds the Inventory_Receive_ID null test.
	''' </summary>
	Public Sub SetWhere_Inventory_Receive_ID_IsNull()
		m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' A zero quantity cannot be matched through this setter because "0" is rejected. The IsNull
	''' and GreaterThan setters still apply to this column.
	''' </summary>
	Public Sub SetWhere_Box_Qty_NR_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Box_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' "0" passes, giving a quantity-above-zero filter.
	''' </summary>
	Public Sub SetWhere_Box_Qty_NR_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then m_DataQuery.AddCriteria("Box_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	''' <summary>
	''' Unconditional null test on Box_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Box_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Box_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
	''' <summary>
	''' Ref_Lot_CD equality on the untrimmed text.
	''' </summary>
	Public Sub SetWhere_Ref_Lot_CD_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Lot_CD_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	''' <summary>
	''' StartsWith with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Lot_CD_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	
	''' <summary>
	''' EndsWith with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Lot_CD_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	''' <summary>
	''' Equality with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Lot_CD_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Same option codes as the other dispatchers. A Nothing option falls to plain equality.
	''' </summary>
	Public Sub SetWhere_Ref_Lot_CD(ByVal value as String, ByVal QueryOption As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then 
			If QueryOption = "C" Then 
				m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then 
				m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
				m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Unconditional null test on Ref_Lot_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Lot_CD_IsNull() 
		m_DataQuery.AddCriteria("Ref_Lot_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		
	End Sub
	
End Class
