' Builds WHERE filters on a cost-change query, one group of methods per column: yes/no flags,
' creator and modifier names and timestamps, and deposit and tax IDs. Each method validates its
' input, then adds one criterion to m_DataQuery through AddCriteria or through a criterion object
' from NewQueryCriteria. Repeated calls add more criteria. A blank, unparseable or zero argument
' adds nothing, so an unfilled filter leaves the query unchanged. The string, date and numeric
' groups follow fixed templates that differ only in the column name.
Imports GalriVik


Partial Public Class CostChange2QueryHelper
	Inherits BaseQueryHelper

       'Query for Food_Stamps_YN = '?'
	Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))

		' An empty list adds nothing. A Nothing list throws, because Count is read without a
		' check.
		If values.Count > 0 Then
			' The criterion comes from the DataQuery type's NewQueryCriteria, not from the
			' m_DataQuery instance that the other filters use.
			Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
			qryCrit.colname = "Food_Stamps_YN"
			qryCrit.op = DataqueryOps.InQuery
			' The caller's list is assigned by reference, not copied, so later changes to that
			' list are visible through the criterion.
			qryCrit.StaticInValues = values
		End If

	End Sub

	Public Sub SetWhere_Food_Stamps_YN_IsNull()
		' IsNull needs no operand. String.Empty fills the value slot, and "String" matches the
		' type the other filters on this column pass.
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

       'Query for Rain_Check_YN = '?'
       Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
           ' The guard trims only to test for blanks. "   " adds nothing, while " Y " passes and
           ' the untrimmed value, spaces included, goes into the criterion.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               ' Plain Equals passes no fifth argument. Contains, StartsWith, EndsWith and
               ' EqualsNoCase all pass True.
               m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               ' Contains, StartsWith and EndsWith share this call shape and differ only in the
               ' operator.
               m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               ' EqualsNoCase differs from Equals only by the trailing True. Column, value, type
               ' and operator are the same.
               m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' QueryOption picks the operator: "C" for Contains, "E" or empty for Equals, "SW" for
       ''' StartsWith, "EW" for EndsWith, "ENC" for Equals with the True flag. Any other code, such
       ''' as "GT", adds nothing.
       ''' </summary>
       Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
               ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
               ElseIf QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
               ElseIf QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
               ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
               End If
           End If
       End Sub

       Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))

           ' This is the same pattern as the Food_Stamps_YN list: an empty list adds nothing, and
           ' a Nothing list throws on Count.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Rain_Check_YN"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Rain_Check_YN_IsNull()
           m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Rain_Check_YN_IsNotNull()
           m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       'Query for Creat_BY = '?'
       Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
           ' Creat_BY filters use the same blank guard and operator set as Rain_Check_YN, with the
           ' untrimmed value passed through.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               ' The option codes match SetWhere_Rain_Check_YN. For example, ("smith", "SW") adds
               ' StartsWith with the True flag, and ("smith", "") adds plain Equals.
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
               ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
               ElseIf QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
               ElseIf QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
               ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
               End If
           End If
       End Sub

       Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

           ' An empty list adds nothing. The criterion is configured through the qryCrit local
           ' from DataQuery.NewQueryCriteria.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Creat_BY"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Creat_BY_IsNull()
           m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Creat_BY_IsNotNull()
           m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       'Query for Creat_DT = '?'
       Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
           ' Text that IsDate rejects is silently ignored. Accepted text goes through CDate, which
           ' parses with the current culture, and is stored as a DateTime value.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsDate(value) Then
                   m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
               End If
           End If
       End Sub

       Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
           ' The two-argument overload always asks for date truncation by passing True.
           SetWhere_Creat_DT_Range(StartValue, EndValue, True)
       End Sub
       Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
           ' Only StartValue is checked for blank. A blank start adds nothing, even when EndValue
           ' is a valid date.
           If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
               ' When EndValue is Nothing, empty or not a date, IsDate returns False. The call
               ' then falls through to the single-date branch instead of building a range.
               If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                   ' The criterion is never stored in a local. It is set up on the object
                   ' NewQueryCriteria returns from m_DataQuery.
                   With m_DataQuery.NewQueryCriteria()
                       .colname = "Creat_DT"
                       .value = CDate(StartValue)
                       .Endvalue = CDate(EndValue)
                       ' Between takes value as the lower end and Endvalue as the upper end. The
                       ' code does not check that start precedes end.
                       .op = DataqueryOps.Between
                       .TruncDate = TruncDateField
                   End With
               ElseIf IsDate(StartValue) Then
                   ' closes the Case :  If IsDate() AndAlso IsDate()
                   With m_DataQuery.NewQueryCriteria()
                       .colname = "Creat_DT"
                       ' If the start is a valid date and the end is empty, this builds an
                       ' equality on the start date, with the same TruncDate setting as the range
                       ' would have used.
                       .value = CDate(StartValue)
                       .op = DataqueryOps._Equals
                       .TruncDate = TruncDateField
                       ' Of the two branches, only this one sets DataType.
                       .DataType = "DateTime"
                   End With
               End If
           End If ' not null and not empty check of StartValue
       End Sub
       ''' <summary>
       ''' This is an equality on Creat_DT with TruncDate forced to True. It matches the single-date
       ''' branch of the range with TruncDateField True.
       ''' </summary>
       Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsDate(value) Then
                   With m_DataQuery.NewQueryCriteria()
                       .colname = "Creat_DT"
                       .value = CDate(value)
                       .op = DataqueryOps._Equals
                       .TruncDate = True
                       .DataType = "DateTime"
                   End With
               End If
           End If
       End Sub

       ''' <summary>
       ''' The argument is already a DateTime, so no parsing or blank check is needed. The
       ''' comparison is strictly greater, and LessThan below is strictly less.
       ''' </summary>
       Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
           m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
       End Sub
       Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
           m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
       End Sub

       Public Sub SetWhere_Creat_DT_IsNull()
           ' The date column still gets String.Empty in the value slot, but the type is
           ' "DateTime".
           m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Creat_DT_IsNotNull()
           m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

       'Query for Mod_BY = '?'
       Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
           ' Mod_BY filters repeat the Creat_BY pattern on a different column.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               ' Same dispatch as the other string columns: "C", "E" or empty, "SW", "EW", "ENC".
               ' Unrecognized codes add nothing.
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
               ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
               ElseIf QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
               ElseIf QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
               ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
               End If
           End If
       End Sub

       Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

           ' An empty list is skipped. A Nothing list throws when Count is read.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Mod_BY"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Mod_BY_IsNull()
           m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Mod_BY_IsNotNull()
           m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       'Query for Mod_DT = '?'
       Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
           ' An unparseable Mod_DT value adds nothing, and a valid one becomes a DateTime
           ' equality.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsDate(value) Then
                   m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
               End If
           End If
       End Sub

       Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
           ' Delegates with TruncDateField True, as the Creat_DT overload does.
           SetWhere_Mod_DT_Range(StartValue, EndValue, True)
       End Sub
       Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
           ' A blank StartValue adds nothing. A valid start with an invalid or missing end turns
           ' into an equality.
           If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
               If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                   With m_DataQuery.NewQueryCriteria()
                       .colname = "Mod_DT"
                       .value = CDate(StartValue)
                       .Endvalue = CDate(EndValue)
                       ' Between uses CDate of both ends, so the bounds can be given in either
                       ' order and the code will not swap them.
                       .op = DataqueryOps.Between
                       .TruncDate = TruncDateField
                   End With
               ElseIf IsDate(StartValue) Then
                   ' closes the Case :  If IsDate() AndAlso IsDate()
                   With m_DataQuery.NewQueryCriteria()
                       .colname = "Mod_DT"
                       .value = CDate(StartValue)
                       .op = DataqueryOps._Equals
                       .TruncDate = TruncDateField
                       .DataType = "DateTime"
                   End With
               End If
           End If ' not null and not empty check of StartValue
       End Sub
       ''' <summary>
       ''' Forces TruncDate True and sets DataType "DateTime", like the single-date branch of the
       ''' range.
       ''' </summary>
       Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsDate(value) Then
                   With m_DataQuery.NewQueryCriteria()
                       .colname = "Mod_DT"
                       .value = CDate(value)
                       .op = DataqueryOps._Equals
                       .TruncDate = True
                       .DataType = "DateTime"
                   End With
               End If
           End If
       End Sub

       ''' <summary>
       ''' This takes a DateTime directly with no validation, and the comparison is strict.
       ''' </summary>
       Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
           m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
       End Sub
       Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
           m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
       End Sub

       Public Sub SetWhere_Mod_DT_IsNull()
           ' String.Empty is the value placeholder, and the type is "DateTime", matching the other
           ' Mod_DT filters.
           m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Mod_DT_IsNotNull()
           m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

       'Query for Activ_YN = '?'
       Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
           ' Activ_YN filters use the same string template: a blank or whitespace value is
           ' skipped, and anything else is passed untrimmed.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               ' "C" adds Contains with the True flag, and "E" or empty adds plain Equals.
               If QueryOption = "C" Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
               ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
               ElseIf QueryOption = "SW" Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
               ElseIf QueryOption = "EW" Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
               ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                   m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
               End If
           End If
       End Sub

       Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

           ' An empty list adds nothing.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Activ_YN"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Activ_YN_IsNull()
           ' Adds an IsNull test on Activ_YN with the "String" type.
           m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Activ_YN_IsNotNull()
           m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       'Query for Deposit_Item_ID = '?'
       Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
           ' The value must pass IsNumeric, so text like "abc" adds nothing.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' Zero is treated as "no filter": "0" and "0.00" both give CDbl 0 and are
                   ' skipped. "12" passes, and CDec stores it as the decimal 12.
                   If CDbl(value) <> 0 Then
                       m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If
       End Sub


       Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' GreaterThan skips the zero test, so "0" adds Deposit_Item_ID > 0. The raw
                   ' string is passed, not a converted number, with the type "Decimal".
                   m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
               End If
           End If
       End Sub

        
       ' DEPOSIT_ITEM_ID
       Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))

           ' An empty list adds nothing. The values stay strings even though the column's other
           ' filters use the "Decimal" type.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Deposit_Item_ID"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Deposit_Item_ID_IsNull()
           ' This numeric column's IsNull call also passes String.Empty as the value, with the
           ' type "Decimal".
           m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Deposit_Item_ID_IsNotNull()
           m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       'Query for Tax1_ID = '?'
       Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' Same zero rule as Deposit_Item_ID: "0" adds no Tax1_ID filter, while "3" adds
                   ' an equality on the decimal 3.
                   If CDbl(value) <> 0 Then
                       m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If
       End Sub


       Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' Unlike Equals, zero is allowed here, and the value goes through as the
                   ' original string.
                   m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
               End If
           End If
       End Sub

        
       ' TAX1_ID
       Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))

           ' An empty list adds nothing, and a Nothing list throws on Count.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Tax1_ID"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Tax1_ID_IsNull()
           ' Adds an IsNull test on Tax1_ID with the "Decimal" type.
           m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Tax1_ID_IsNotNull()
           m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       'Query for Tax2_ID = '?'
       Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' A non-numeric or zero Tax2_ID adds nothing. Other numbers become a decimal
                   ' equality.
                   If CDbl(value) <> 0 Then
                       m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If
       End Sub


       Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' The string is passed as given. For example, " 5 " passes IsNumeric and is
                   ' sent with its spaces.
                   m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
               End If
           End If
       End Sub

        
       ' TAX2_ID
       Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))

           ' An empty list is skipped. A non-empty list is attached by reference under the InQuery
           ' operator.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Tax2_ID"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Tax2_ID_IsNull()
           ' Adds an IsNull test on Tax2_ID with the "Decimal" type.
           m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Tax2_ID_IsNotNull()
           m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       'Query for Tax3_ID = '?'
       Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' Zero is skipped here as in the other ID columns. "-1" is not zero, so it adds
                   ' an equality on -1.
                   If CDbl(value) <> 0 Then
                       m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If
       End Sub


       Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' Strictly greater than the given value. "0" is accepted and adds Tax3_ID > 0.
                   m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
               End If
           End If
       End Sub

        
       ' TAX3_ID
       Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As List(Of String))

           ' An empty list adds nothing.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Tax3_ID"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Tax3_ID_IsNull()
           ' Adds an IsNull test on Tax3_ID with the "Decimal" type.
           m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Tax3_ID_IsNotNull()
           m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       'Query for Tax4_ID = '?'
       Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' Tax4_ID equality follows the same numeric and non-zero checks before CDec
                   ' converts the value.
                   If CDbl(value) <> 0 Then
                       m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If
       End Sub


       Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
               If IsNumeric(value) Then
                   ' No zero check, and the untrimmed string is passed with the "Decimal" type.
                   m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", DataqueryOps.GreaterThan)
               End If
           End If
       End Sub

        
       ' TAX4_ID
       Public Sub SetWhere_Tax4_ID_IN_List(ByVal values As List(Of String))

           ' An empty list adds nothing, and a Nothing list throws when Count is read.
           If values.Count > 0 Then
               Dim qryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
               qryCrit.colname = "Tax4_ID"
               qryCrit.op = DataqueryOps.InQuery
               qryCrit.StaticInValues = values
           End If

       End Sub

       Public Sub SetWhere_Tax4_ID_IsNull()
           ' Adds an IsNull test on Tax4_ID with the "Decimal" type.
           m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub
       Public Sub SetWhere_Tax4_ID_IsNotNull()
           ' Adds the opposite test, IsNotNull, on the same column and type.
           m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

   End Class
