' Builds the filter criteria of a query over sale records, one column at a time. Each public
' method takes raw text, a date or a list of strings and checks it. If the input passes, the
' method adds one criterion to m_DataQuery through AddCriteria, or fills in a criterion object
' returned by NewQueryCriteria. Numeric columns are tagged "Decimal", date columns "DateTime" and
' text columns "String", and each kind of column gets the same family of methods for equality,
' comparison, range, list and null tests. Input that fails a check is ignored without an error, so
' a blank search field adds no filter at all.
Imports GalriVik


''' <summary>
''' The column filters are grouped one region per column. A caller may combine any number of them on
''' one instance, because every method writes into the same m_DataQuery and no method reads back
''' what an earlier call added.
''' </summary>
Public Class SaleQueryHelper
	Inherits BaseQueryHelper

#Region "Sale_ID"
	''' <summary>
	''' Adds an exact match only for text that is numeric and non-zero. For example, "42" becomes
	''' the Decimal 42 and is added, while "0", "0.00", "abc", "   " or Nothing add nothing. A
	''' Sale_ID of zero therefore can never be matched through this method.
	''' </summary>
	Public Sub SetWhere_Sale_ID_Equals(value As String)
           ' The conditions short-circuit from left to right, so Trim is never called on Nothing
           ' and CDbl never sees non-numeric text. Reordering them would turn bad input into
           ' exceptions instead of a skipped filter.
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               ' CDec parses with the current culture. A 30-digit number passes IsNumeric and CDbl
               ' but exceeds the Decimal range, so the conversion here raises OverflowException
               ' rather than skipping the filter.
               m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Unlike Equals, zero is accepted, so "0" adds a greater-than-0 criterion. The blank and
	''' numeric checks are the same as in Equals.
	''' </summary>
	Public Sub SetWhere_Sale_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               ' The original text is passed unchanged with the "Decimal" tag instead of a
               ' converted number, so any conversion happens inside AddCriteria.
               m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' Builds an IN criterion from the given strings. The strings are not checked for being
	''' numeric, and an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
		' The list itself is not tested for Nothing, so passing Nothing raises
		' NullReferenceException when Count is read.
		If values.Count > 0 Then
			' The criterion object comes from DataQuery.NewQueryCriteria rather than from
			' m_DataQuery. This method only sets its column, operator and value list, and gives it
			' no single value or type tag.
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Sale_ID"
			crit.op = DataqueryOps.InQuery
               ' The values are handed over as the same List object the caller passed in.
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Takes no input and adds its criterion on every call. The String.Empty value and "Decimal"
	''' tag are passed along with the IsNull operator.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNull()
           m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	''' <summary>
	''' Like IsNull, this adds a criterion unconditionally. Calling both methods adds both criteria.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNotNull()
           m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Store_ID"
	''' <summary>
	''' Same rules as the Sale_ID equality filter: "7" is added as the Decimal 7, while "0", blank
	''' or non-numeric text adds nothing.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Accepts zero and negative text such as "-1", which pass IsNumeric, and forwards the raw
	''' string tagged "Decimal".
	''' </summary>
	Public Sub SetWhere_Store_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' An IN criterion over Store_ID built from the caller's strings. An empty list is skipped, and
	''' a Nothing list throws when Count is read.
	''' </summary>
	Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Store_ID"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Unconditional null test on Store_ID, added on every call.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNull()
           m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	''' <summary>
	''' Unconditional not-null test on Store_ID.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNotNull()
           m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Reg_Num_NR"
	''' <summary>
	''' A register number of 0 cannot be matched here because the CDbl check rejects it. "3" becomes
	''' the Decimal 3.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than on the register number. The text is validated but passed unconverted.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list for Reg_Num_NR, configured on the object DataQuery.NewQueryCriteria returns.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Reg_Num_NR"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test for Reg_Num_NR, added on every call without any input.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_IsNull()
           m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Reg_Num_NR_IsNotNull()
           m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "User_ID"
	''' <summary>
	''' Numeric, non-zero equality on User_ID. "12.0" passes and converts to 12, and "0" is skipped.
	''' </summary>
	Public Sub SetWhere_User_ID_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than on User_ID. The raw string is forwarded, so " 5" keeps its leading space.
	''' </summary>
	Public Sub SetWhere_User_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list over User_ID. Strings are not trimmed or checked for being numeric before use.
	''' </summary>
	Public Sub SetWhere_User_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "User_ID"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test for User_ID.
	''' </summary>
	Public Sub SetWhere_User_ID_IsNull()
           m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	''' <summary>
	''' Not-null test for User_ID.
	''' </summary>
	Public Sub SetWhere_User_ID_IsNotNull()
           m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "POS_Sale_NR"
	''' <summary>
	''' Exact match on POS_Sale_NR for non-zero numeric text. Blank, zero and non-numeric input add
	''' nothing.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than on POS_Sale_NR. "0" is allowed here, even though Equals rejects it.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list over POS_Sale_NR. An empty list leaves the query unchanged.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "POS_Sale_NR"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test for POS_Sale_NR.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_IsNull()
           m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_POS_Sale_NR_IsNotNull()
           m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Trans_DT"
	''' <summary>
	''' Exact date-time match for text that IsDate accepts. CDate turns date-only text into midnight
	''' of that day, and no truncation flag is set, unlike the DateTrunc and Range methods.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
               ' The value passed on is a Date, not the original text, so the format the caller
               ' used no longer matters after this point.
               m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Shorthand for the three-argument overload with TruncDateField set to True.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Trans_DT_Range(StartValue, EndValue, True)
       End Sub
	''' <summary>
	''' Chooses the criterion from the inputs. Two valid dates give Between from start to end, and a
	''' valid start with a blank or invalid end gives Equals on the start. A blank start adds
	''' nothing even when the end is valid, and an invalid start adds nothing either.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' Only StartValue is tested for Nothing and blank. EndValue can be Nothing, because IsDate
		' returns False for it rather than throwing.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' Start and end are not compared or swapped, so a start later than the end is passed
			' along unchanged.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Trans_DT"
				' Both bounds are converted with CDate, so date-only text gives midnight for the
				' start and for the end alike.
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Reached when only the start parses. The range becomes an Equals on the start
				' value that carries the same TruncDateField flag.
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Trans_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				' The caller's flag is kept here, so the two-argument overload yields a truncated
				' match while passing False yields an exact date-time match.
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the same criterion as the single-date branch of the Range method, with truncation
	''' forced on, for callers that have only one date.
	''' </summary>
	Public Sub SetWhere_Trans_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit = m_DataQuery.NewQueryCriteria
			crit.colname = "Trans_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			' TruncDate is always True here, whatever the caller might pass elsewhere.
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Takes a Date, so there is no parsing or blank check and every call adds a criterion. An
	''' unassigned Date argument is Date.MinValue, and CDate returns a Date unchanged.
	''' </summary>
	Public Sub SetWhere_Trans_DT_GreaterThan(value As Date)
           m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)
       End Sub

	''' <summary>
	''' Less-than counterpart of GreaterThan with the same lack of checks. Pairing the two gives an
	''' open range without the TruncDate flag that the Range method sets.
	''' </summary>
	Public Sub SetWhere_Trans_DT_LessThan(value As Date)
           m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps.LessThan)
       End Sub

	''' <summary>
	''' Null test on Trans_DT, added on every call with a "DateTime" tag.
	''' </summary>
	Public Sub SetWhere_Trans_DT_IsNull()
           m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub

	''' <summary>
	''' Not-null test on Trans_DT.
	''' </summary>
	Public Sub SetWhere_Trans_DT_IsNotNull()
           m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Sale_DT"
	''' <summary>
	''' Exact match on Sale_DT for parseable date text. Unparseable text is skipped without error.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
               m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Calls the full Range overload with truncation on.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Sale_DT_Range(StartValue, EndValue, True)
       End Sub
	''' <summary>
	''' Same decision table as the Trans_DT range. Both dates valid gives Between, only the start
	''' valid gives Equals, and a blank start gives nothing.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' IsDate(EndValue) decides between a range and a single-date match, so a mistyped end
			' date quietly narrows the filter to the start date.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Sale_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Single-date fallback for Sale_DT, with DataType set to "DateTime".
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Sale_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' One-date truncated match on Sale_DT. Blank or invalid text adds nothing.
	''' </summary>
	Public Sub SetWhere_Sale_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit = m_DataQuery.NewQueryCriteria
			crit.colname = "Sale_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Unchecked greater-than on Sale_DT, added on every call.
	''' </summary>
	Public Sub SetWhere_Sale_DT_GreaterThan(value As Date)
           m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)
       End Sub

	''' <summary>
	''' Unchecked less-than on Sale_DT.
	''' </summary>
	Public Sub SetWhere_Sale_DT_LessThan(value As Date)
           m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps.LessThan)
       End Sub

	''' <summary>
	''' Null test on Sale_DT.
	''' </summary>
	Public Sub SetWhere_Sale_DT_IsNull()
           m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Sale_DT_IsNotNull()
           m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Void_YN"
	''' <summary>
	''' Exact match for any non-blank text. Whitespace-only input is skipped, but the untrimmed
	''' original is what gets passed on, so " Y" keeps its space.
	''' </summary>
	Public Sub SetWhere_Void_YN_Equals(value As String)
           ' Trim is used only for the blank test and never changes the value that is stored.
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Passes True as the extra AddCriteria argument, as do StartsWith, EndsWith and EqualsNoCase;
	''' only the plain Equals method leaves it out.
	''' </summary>
	Public Sub SetWhere_Void_YN_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	''' <summary>
	''' Prefix match on Void_YN with the same blank check.
	''' </summary>
	Public Sub SetWhere_Void_YN_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	''' <summary>
	''' Suffix match on Void_YN with the same blank check.
	''' </summary>
	Public Sub SetWhere_Void_YN_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	''' <summary>
	''' Differs from Equals only by the trailing True passed to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Void_YN_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Maps a short option code to the calls made by the five single-operator methods above,
	''' repeated inline rather than called. "C" gives Contains, "E" or empty gives Equals, "SW"
	''' StartsWith, "EW" EndsWith and "ENC" Equals with the True flag. Any other code adds nothing,
	''' and a blank value adds nothing whatever the code.
	''' </summary>
	Public Sub SetWhere_Void_YN(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               ' Each branch returns right after adding, so at most one criterion is added per
               ' call.
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' A Nothing option compares equal to String.Empty under Visual Basic string
               ' comparison, so it also lands in this branch.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
                   Return
               End If

               ' Must be tested as the whole string "SW"; there is no prefix matching of option
               ' codes.
               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               ' "EW" is handled the same way as EndsWith.
               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' An empty option has already returned in the "E" branch, so only "ENC" reaches
               ' this call.
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Void_YN. The values are used as given, without trimming or a blank check.
	''' </summary>
	Public Sub SetWhere_Void_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Void_YN"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test for Void_YN with a "String" tag.
	''' </summary>
	Public Sub SetWhere_Void_YN_IsNull()
           m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	''' <summary>
	''' Not-null test for Void_YN.
	''' </summary>
	Public Sub SetWhere_Void_YN_IsNotNull()
           m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Total_NR"
	''' <summary>
	''' A total of 0 cannot be matched here, because the non-zero check drops it. "12.50" passes and
	''' converts to 12.5.
	''' </summary>
	Public Sub SetWhere_Total_NR_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Total_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than on Total_NR accepts "0", so this is the way to filter for totals above zero.
	''' </summary>
	Public Sub SetWhere_Total_NR_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("Total_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list over Total_NR from strings. They are forwarded without numeric conversion.
	''' </summary>
	Public Sub SetWhere_Total_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Total_NR"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Total_NR.
	''' </summary>
	Public Sub SetWhere_Total_NR_IsNull()
           m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Total_NR_IsNotNull()
           m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Trans_Complete_DT"
	''' <summary>
	''' Exact date-time match on Trans_Complete_DT, with no truncation flag.
	''' </summary>
	Public Sub SetWhere_Trans_Complete_DT_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
               m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Default overload, which truncates.
	''' </summary>
	Public Sub SetWhere_Trans_Complete_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
       End Sub
	''' <summary>
	''' Same Between, Equals or nothing choice as the other date ranges, keyed on Trans_Complete_DT.
	''' </summary>
	Public Sub SetWhere_Trans_Complete_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' Both strings must pass IsDate for Between; otherwise only the start is used, if it
			' parses.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Trans_Complete_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Fallback when the end is blank or unparseable: an Equals on the start value.
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Trans_Complete_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Truncated single-date match on Trans_Complete_DT.
	''' </summary>
	Public Sub SetWhere_Trans_Complete_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit = m_DataQuery.NewQueryCriteria
			crit.colname = "Trans_Complete_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Greater-than on Trans_Complete_DT. No validation is done, because the argument is already a
	''' Date.
	''' </summary>
	Public Sub SetWhere_Trans_Complete_DT_GreaterThan(value As Date)
           m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)
       End Sub

	''' <summary>
	''' Less-than on Trans_Complete_DT with the same lack of checks.
	''' </summary>
	Public Sub SetWhere_Trans_Complete_DT_LessThan(value As Date)
           m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", DataqueryOps.LessThan)
       End Sub

	''' <summary>
	''' Null test on Trans_Complete_DT.
	''' </summary>
	Public Sub SetWhere_Trans_Complete_DT_IsNull()
           m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
           m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Trans_UID"
	''' <summary>
	''' Exact match on Trans_UID with the untrimmed text.
	''' </summary>
	Public Sub SetWhere_Trans_UID_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains match, flagged True.
	''' </summary>
	Public Sub SetWhere_Trans_UID_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	''' <summary>
	''' StartsWith match, flagged True.
	''' </summary>
	Public Sub SetWhere_Trans_UID_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	''' <summary>
	''' EndsWith match, flagged True.
	''' </summary>
	Public Sub SetWhere_Trans_UID_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	''' <summary>
	''' Equals with the True flag. Only that flag separates it from Equals.
	''' </summary>
	Public Sub SetWhere_Trans_UID_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Option-code dispatcher for Trans_UID, with the same table as Void_YN. An unknown code adds
	''' no criterion and raises no error.
	''' </summary>
	Public Sub SetWhere_Trans_UID(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' An empty or Nothing code selects the plain Equals, without the flag.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' Only "ENC" reaches this branch.
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Trans_UID. An empty list is skipped.
	''' </summary>
	Public Sub SetWhere_Trans_UID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Trans_UID"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test for Trans_UID.
	''' </summary>
	Public Sub SetWhere_Trans_UID_IsNull()
           m_DataQuery.AddCriteria("Trans_UID", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Trans_UID_IsNotNull()
           m_DataQuery.AddCriteria("Trans_UID", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Cust_Card_CD"
	''' <summary>
	''' Exact match on Cust_Card_CD. The blank check runs on a trimmed copy, but the raw text is
	''' passed on.
	''' </summary>
	Public Sub SetWhere_Cust_Card_CD_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains on Cust_Card_CD, with the True flag.
	''' </summary>
	Public Sub SetWhere_Cust_Card_CD_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_Cust_Card_CD_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Cust_Card_CD_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Cust_Card_CD_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for Cust_Card_CD. The codes "C", "E", "SW", "EW" and "ENC" each choose one
	''' AddCriteria call, and the checks run in that order.
	''' </summary>
	Public Sub SetWhere_Cust_Card_CD(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' Reached for "E", an empty code or a Nothing code.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' The empty-code test repeated here is never true at this point, because the "E"
               ' branch returned first.
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Cust_Card_CD, built on the object from DataQuery.NewQueryCriteria.
	''' </summary>
	Public Sub SetWhere_Cust_Card_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Cust_Card_CD"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Cust_Card_CD.
	''' </summary>
	Public Sub SetWhere_Cust_Card_CD_IsNull()
           m_DataQuery.AddCriteria("Cust_Card_CD", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Cust_Card_CD_IsNotNull()
           m_DataQuery.AddCriteria("Cust_Card_CD", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Creat_DT"
	''' <summary>
	''' Exact date-time match on Creat_DT. Text that fails IsDate is ignored.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
               m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Uses truncation by default.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
       End Sub
	''' <summary>
	''' Range filter on Creat_DT. With a blank start it adds nothing, even if the end is valid.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Both dates parsed: a Between criterion with the caller's truncation flag.
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Start only: an Equals criterion tagged "DateTime".
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Truncated single-date match on Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit = m_DataQuery.NewQueryCriteria
			crit.colname = "Creat_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Greater-than on Creat_DT with no input checks.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
           m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)
       End Sub

	''' <summary>
	''' Less-than on Creat_DT with no input checks.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(value As Date)
           m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps.LessThan)
       End Sub

	''' <summary>
	''' Null test on Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
           m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
           m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Creat_BY"
	''' <summary>
	''' Exact match on Creat_BY for any non-blank text.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains on Creat_BY, with the True flag.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for Creat_BY. A blank value returns before any option code is examined.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' The default branch for empty and Nothing codes.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' Equals with the True flag, reached only by "ENC".
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Creat_BY. An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Creat_BY"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
           m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull()
           m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Mod_DT"
	''' <summary>
	''' Exact date-time match on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
               m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
           End If
       End Sub
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
       End Sub
	''' <summary>
	''' Range filter on Mod_DT with the shared decision table: Between, then Equals on the start,
	''' then nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' Both inputs must parse for a Between criterion.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Only the start parsed, so an Equals criterion is built from it.
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Truncated single-date match on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit = m_DataQuery.NewQueryCriteria
			crit.colname = "Mod_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Greater-than on Mod_DT, added on every call.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
           m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)
       End Sub

	''' <summary>
	''' Less-than on Mod_DT, added on every call.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(value As Date)
           m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps.LessThan)
       End Sub

	''' <summary>
	''' Null test on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
           m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()
           m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Mod_BY"
	''' <summary>
	''' Exact match on Mod_BY for non-blank text.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	Public Sub SetWhere_Mod_BY_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for Mod_BY. At most one criterion is added.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' "E", empty or Nothing select the unflagged Equals.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' Only "ENC" gets here.
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Mod_BY"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
           m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
           m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Activ_YN"
	''' <summary>
	''' Exact match on Activ_YN. Any non-blank text is accepted, not only single letters.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains on Activ_YN, with the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for Activ_YN. Codes are compared as whole strings, and unknown codes add nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' Default branch for an empty or Nothing code.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' The flagged equality, reached only with "ENC".
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Activ_YN. The values are not validated.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Activ_YN"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
           m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
           m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Users_UserID"
	''' <summary>
	''' Non-zero numeric equality on Users_UserID. "0" and blank add nothing.
	''' </summary>
	Public Sub SetWhere_Users_UserID_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than on Users_UserID, accepting zero and passing the raw text.
	''' </summary>
	Public Sub SetWhere_Users_UserID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list over Users_UserID.
	''' </summary>
	Public Sub SetWhere_Users_UserID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Users_UserID"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Users_UserID.
	''' </summary>
	Public Sub SetWhere_Users_UserID_IsNull()
           m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Users_UserID_IsNotNull()
           m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Cust_ID"
	''' <summary>
	''' Exact match on Cust_ID for non-zero numeric text. "15" becomes the Decimal 15.
	''' </summary>
	Public Sub SetWhere_Cust_ID_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than on Cust_ID. The text is validated but not converted.
	''' </summary>
	Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list over Cust_ID. A Nothing list throws when Count is read.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Cust_ID"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Cust_ID.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IsNull()
           m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Cust_ID_IsNotNull()
           m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Card_No_TX"
	''' <summary>
	''' Exact match on Card_No_TX with the raw, untrimmed text.
	''' </summary>
	Public Sub SetWhere_Card_No_TX_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains on Card_No_TX, with the True flag.
	''' </summary>
	Public Sub SetWhere_Card_No_TX_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_Card_No_TX_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Card_No_TX_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Card_No_TX_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for Card_No_TX, with the same code table as the other text columns.
	''' </summary>
	Public Sub SetWhere_Card_No_TX(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' An empty or Nothing code lands here.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' Only "ENC" reaches this branch.
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Card_No_TX.
	''' </summary>
	Public Sub SetWhere_Card_No_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Card_No_TX"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Card_No_TX.
	''' </summary>
	Public Sub SetWhere_Card_No_TX_IsNull()
           m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Card_No_TX_IsNotNull()
           m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Invoice_ID"
	''' <summary>
	''' Non-zero numeric equality on Invoice_ID. A value of 0 cannot be searched through this
	''' method.
	''' </summary>
	Public Sub SetWhere_Invoice_ID_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than on Invoice_ID, which allows "0".
	''' </summary>
	Public Sub SetWhere_Invoice_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list over Invoice_ID.
	''' </summary>
	Public Sub SetWhere_Invoice_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Invoice_ID"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Invoice_ID.
	''' </summary>
	Public Sub SetWhere_Invoice_ID_IsNull()
           m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Invoice_ID_IsNotNull()
           m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Total_Points_Earned_NR"
	''' <summary>
	''' Points of exactly 0 cannot be matched here. "25" passes and converts to 25.
	''' </summary>
	Public Sub SetWhere_Total_Points_Earned_NR_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Total_Points_Earned_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

	''' <summary>
	''' Greater-than "0" is accepted and adds a points-above-zero criterion.
	''' </summary>
	Public Sub SetWhere_Total_Points_Earned_NR_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
               m_DataQuery.AddCriteria("Total_Points_Earned_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End  Sub

	''' <summary>
	''' IN list over Total_Points_Earned_NR.
	''' </summary>
	Public Sub SetWhere_Total_Points_Earned_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Total_Points_Earned_NR"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Total_Points_Earned_NR.
	''' </summary>
	Public Sub SetWhere_Total_Points_Earned_NR_IsNull()
           m_DataQuery.AddCriteria("Total_Points_Earned_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Total_Points_Earned_NR_IsNotNull()
           m_DataQuery.AddCriteria("Total_Points_Earned_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Sale_Sts_CD"
	''' <summary>
	''' Exact match on Sale_Sts_CD for non-blank text.
	''' </summary>
	Public Sub SetWhere_Sale_Sts_CD_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains on Sale_Sts_CD, with the True flag.
	''' </summary>
	Public Sub SetWhere_Sale_Sts_CD_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_Sale_Sts_CD_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Sale_Sts_CD_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Sale_Sts_CD_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for Sale_Sts_CD. Each branch returns right after its single AddCriteria call.
	''' </summary>
	Public Sub SetWhere_Sale_Sts_CD(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' Default for "E", empty or Nothing codes.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' Flagged equality for "ENC".
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Sale_Sts_CD.
	''' </summary>
	Public Sub SetWhere_Sale_Sts_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Sale_Sts_CD"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Sale_Sts_CD.
	''' </summary>
	Public Sub SetWhere_Sale_Sts_CD_IsNull()
           m_DataQuery.AddCriteria("Sale_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_Sale_Sts_CD_IsNotNull()
           m_DataQuery.AddCriteria("Sale_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "SuspendSale_ID"
	''' <summary>
	''' This column is tagged "String", so unlike the numeric columns, "0" is accepted here and is
	''' not parsed.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains on SuspendSale_ID, with the True flag.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_SuspendSale_ID_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_SuspendSale_ID_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_SuspendSale_ID_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for SuspendSale_ID, treating the value as text.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' An empty or Nothing code gives the plain Equals.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' Only "ENC" reaches this branch.
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over SuspendSale_ID.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "SuspendSale_ID"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on SuspendSale_ID.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID_IsNull()
           m_DataQuery.AddCriteria("SuspendSale_ID", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	Public Sub SetWhere_SuspendSale_ID_IsNotNull()
           m_DataQuery.AddCriteria("SuspendSale_ID", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

#Region "Cust_Info_TX"
	''' <summary>
	''' Exact match on Cust_Info_TX for non-blank text.
	''' </summary>
	Public Sub SetWhere_Cust_Info_TX_Equals(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub
	''' <summary>
	''' Contains on Cust_Info_TX, with the True flag.
	''' </summary>
	Public Sub SetWhere_Cust_Info_TX_Contains(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End  Sub
	Public Sub SetWhere_Cust_Info_TX_StartsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Cust_Info_TX_EndsWith(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End  SuB
	Public Sub SetWhere_Cust_Info_TX_EqualsNoCase(value As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End  SuB
	''' <summary>
	''' Dispatcher for Cust_Info_TX. A blank value or an unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Cust_Info_TX(value As String, QueryOption As String)
           If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)
                   Return
               End If

               ' The default branch for empty and Nothing codes.
               If QueryOption = "E" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)
                   Return
               End If

               If QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)
                   Return
               End If

               If QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)
                   Return
               End If

               ' Flagged equality, reached only with "ENC".
               If QueryOption = "ENC" Or QueryOption = String.Empty Then
                   m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)
                   Return
               End If
           End If
       End  Sub

	''' <summary>
	''' IN list over Cust_Info_TX. An empty list is skipped.
	''' </summary>
	Public Sub SetWhere_Cust_Info_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Cust_Info_TX"
			crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

	''' <summary>
	''' Null test on Cust_Info_TX.
	''' </summary>
	Public Sub SetWhere_Cust_Info_TX_IsNull()
           m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

	''' <summary>
	''' Not-null test on Cust_Info_TX, added on every call.
	''' </summary>
	Public Sub SetWhere_Cust_Info_TX_IsNotNull()
           m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

#End Region

End Class
