' Builds filter conditions for a query on top of BaseQueryHelper, using the inherited m_DataQuery.
' Each public SetWhere method builds one condition on a single column, either with AddCriteria or
' by filling in the object that NewQueryCriteria returns. The constructor sets a default sort
' column before any filter is added. Text columns get equals, contains, starts-with, ends-with and
' no-case forms, plus a method that picks one of these from a short code. The two date columns
' parse strings with IsDate/CDate instead, and every column has an IsNull method. Blank string
' input is ignored, so callers can pass raw form fields without checking them first.
Imports GalriVik

''' <summary>
''' Column names are passed to m_DataQuery as literal strings repeated in every method, so renaming
''' a column means editing each call that uses it.
''' </summary>
Public Class UserActionQueryHelper
Inherits BaseQueryHelper
    Public Sub New()
        ' Gives the inherited OrderBy a default of Name_TX before any filter is added; a caller
        ' can overwrite it afterwards.
        OrderBy = "Name_TX"
    End Sub
	Public Sub SetWhere_Ref_User_Action_CD_Equals(ByVal value As String)
		' OrElse keeps Trim from running on Nothing. Null, empty and whitespace-only input returns
		' without a criterion, so an unfilled field means no filter rather than a match on blank.
		' The trim is only for the test: ' A1 ' is passed on with its spaces.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			' Equals passes no fifth argument, while the contains, starts-with, ends-with and
			' no-case methods all pass True.
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals)

	End Sub

	Public Sub SetWhere_Ref_User_Action_CD_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.contains, true)

	End Sub

	Public Sub SetWhere_Ref_User_Action_CD_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.StartsWith, true)

	End Sub

	Public Sub SetWhere_Ref_User_Action_CD_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.EndsWith, true)

	End Sub


	''' <summary>
	''' Differs from SetWhere_Ref_User_Action_CD_Equals only in the trailing True argument to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Ref_User_Action_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals, True)
	End Sub

    ''' <param name="value">Ref_User_Action_CD</param>
	''' <param name="QueryOption">
	'''  C   Contains 
	'''  E   Equals
	'''  SW  Strarts with
	'''  EW  Ends with
	'''  
	''' </param>
	Public Sub SetWhere_Ref_User_Action_CD(ByVal value As String, ByVal QueryOption as string)
		' The blank check comes before the code is read, so a blank value adds nothing whatever
		' the code. The codes C, E, SW, EW and ENC map to the single-operator methods above. An
		' unrecognised code such as 'X' adds nothing and raises no error.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			' VB's string = treats Nothing as empty, so a Nothing QueryOption behaves like
			' String.Empty in these tests.
			If QueryOption = "C" Then
			' C, SW and EW pass the trailing True, just as the standalone Contains, StartsWith and
			' EndsWith methods do.
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty then
			' An empty or Nothing code stops here, so it gets the plain equals without the
			' trailing True.
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' Only 'ENC' reaches this branch, because an empty code has already matched the E
			' branch.
			m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals, True)
			End If
	End Sub

    ''' <summary>
    ''' No input is checked, so every call adds an isnull test, with String.Empty as the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Ref_User_Action_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_User_Action_CD", String.Empty, "String", DataqueryOps.isnull)
    End Sub

	''' <summary>
	''' Name_TX filters repeat the Ref_User_Action_CD pattern. Name_TX is also the constructor's
	''' default OrderBy column.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

	End Sub

	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, true)

	End Sub

	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, true)

	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, true)

	End Sub


	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

    ''' <param name="value">Name_TX</param>
	''' <param name="QueryOption">
	'''  C   Contains 
	'''  E   Equals
	'''  SW  Strarts with
	'''  EW  Ends with
	'''  
	''' </param>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption as string)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			' Dispatches the same way as SetWhere_Ref_User_Action_CD: an empty or Nothing code
			' falls into E, and an unknown code adds nothing.
			If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
	End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub


    ''' <summary>
    ''' Takes the date as a string. Blank input returns early, and text that IsDate rejects, such as
    ''' 'abc', is dropped with no criterion and no exception.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value Is Nothing OrElse  String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
		If IsDate(value) Then
	       ' CDate runs only after IsDate accepts the text. Both parse with the current culture's
	       ' settings, so the same text can be read differently under another locale.
	       m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub	

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This two-argument form fixes TruncDateField at True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Only StartValue is checked for blank. A blank or unparsable EndValue is not an error; it
		' sends the call into the single-date branch.
		If StartValue Is Nothing OrElse  String.IsNullOrEmpty(StartValue.Trim()) Then
			Return
		End If
		
        ' IsDate(Nothing) is False, so a call such as (valid start, Nothing) skips the between
        ' branch and becomes equality on the start date.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Fills the criterion object field by field, because Endvalue and TruncDate are set
            ' here and the AddCriteria calls in this class never pass them.
            Dim objCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            objCriteria.colname = "Creat_DT"
            objCriteria.value = CDate(StartValue)
            objCriteria.Endvalue = CDate(EndValue)
            ' StartValue goes to value and EndValue to Endvalue unchanged; nothing swaps them if
            ' the start is after the end.
            objCriteria.op = DataqueryOps.between
            objCriteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' With a valid start but no valid end, the range becomes equality on the start date,
            ' and TruncDate still follows the caller's flag.
            Dim objCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            objCriteria.colname = "Creat_DT"
            objCriteria.value = CDate(StartValue)
            objCriteria.op = DataqueryOps._Equals
            objCriteria.TruncDate = TruncDateField
            objCriteria.DataType = "DateTime"
		End IF

    End Sub
	''' <summary>
	''' This method is not working with local db or pgdbx(SingleStore Db), this engine doesn't support the trunc function in dataquery
	''' SetWhere_Creat_DT_DateTrunc is just for one day filter, if need a time interval then plese use SetWhere_Creat_DT_Range
	''' The trunc option in here is limit people to use trunc day, will abanden in the future, if need a date range plese
	''' use SetWhere_Creat_DT_Range with trunc option
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		' Blank or non-date input adds nothing, the same as in the Range methods.
		If value Is Nothing OrElse  String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
		
        ' Builds the same criterion as the single-date fallback of SetWhere_Creat_DT_Range with
        ' TruncDate fixed at True. So SetWhere_Creat_DT_Range(d, Nothing) and
        ' SetWhere_Creat_DT_DateTrunc(d) produce identical fields.
        If IsDate(value) Then
            Dim objCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            objCriteria.colname = "Creat_DT"
            objCriteria.value = CDate(value)
            objCriteria.op = DataqueryOps._Equals
            objCriteria.TruncDate = True
            objCriteria.DataType = "DateTime"
        End If
	End Sub
	''' <summary>
	''' Takes a DateTime rather than a string, so there is no blank or IsDate check and every call
	''' adds a greaterThan criterion, even for a default DateTime.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime )
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.greaterThan)
	End Sub

    ''' <summary>
    ''' An isnull test on a date column still passes String.Empty as the value, tagged with DataType
    ''' DateTime.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

	''' <summary>
	''' Creat_BY filters follow the same blank check and operator set as the Ref_User_Action_CD
	''' methods.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

	End Sub

	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, true)

	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, true)

	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, true)

	End Sub


	''' <summary>
	''' Only the trailing True sets this apart from SetWhere_Creat_BY_Equals.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
	End Sub

    ''' <param name="value">Creat_BY</param>
	''' <param name="QueryOption">
	'''  C   Contains 
	'''  E   Equals
	'''  SW  Strarts with
	'''  EW  Ends with
	'''  
	''' </param>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption as string)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			' An empty or Nothing code matches E, and ENC is reached only for the literal 'ENC'.
			' Any other code adds no criterion.
			If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty then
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
    ''' Always adds an isnull test on Creat_BY, whatever the state of the other filters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub


    ''' <summary>
    ''' Same parse-then-add rule as SetWhere_Creat_DT_Equals, applied to Mod_DT: text that IsDate
    ''' rejects is dropped silently.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value Is Nothing OrElse  String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
		If IsDate(value) Then
	       m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub	

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, as the Creat_DT range does.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same logic as the Creat_DT range on Mod_DT. The start must be non-blank, and an end that
    ''' IsDate rejects turns the call into equality on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing OrElse  String.IsNullOrEmpty(StartValue.Trim()) Then
			Return
		End If
		
        ' Both strings must pass IsDate for the between branch; a valid end with an invalid start
        ' adds nothing at all.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim objCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            objCriteria.colname = "Mod_DT"
            objCriteria.value = CDate(StartValue)
            objCriteria.Endvalue = CDate(EndValue)
            objCriteria.op = DataqueryOps.between
            objCriteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim objCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            objCriteria.colname = "Mod_DT"
            objCriteria.value = CDate(StartValue)
            objCriteria.op = DataqueryOps._Equals
            objCriteria.TruncDate = TruncDateField
            objCriteria.DataType = "DateTime"
		End IF

    End Sub
	''' <summary>
	''' This method is not working with local db or pgdbx(SingleStore Db), this engine doesn't support the trunc function in dataquery
	''' SetWhere_Mod_DT_DateTrunc is just for one day filter, if need a time interval then plese use SetWhere_Mod_DT_Range
	''' The trunc option in here is limit people to use trunc day, will abanden in the future, if need a date range plese
	''' use SetWhere_Mod_DT_Range with trunc option
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		' Blank or non-date input adds nothing. For a valid date this equals
		' SetWhere_Mod_DT_Range(value, Nothing), since that call also ends in _Equals with
		' TruncDate True.
		If value Is Nothing OrElse  String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
		
        If IsDate(value) Then
            Dim objCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            objCriteria.colname = "Mod_DT"
            objCriteria.value = CDate(value)
            objCriteria.op = DataqueryOps._Equals
            objCriteria.TruncDate = True
            objCriteria.DataType = "DateTime"
        End If
	End Sub
	''' <summary>
	''' No validation, since the argument is already a DateTime; each call adds one greaterThan
	''' criterion on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime )
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.greaterThan)
	End Sub

    ''' <summary>
    ''' Adds isnull on Mod_DT with String.Empty and DataType DateTime, matching the Creat_DT form.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

	''' <summary>
	''' Mod_BY filters repeat the Creat_BY pattern on the Mod_BY column.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

	End Sub

	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, true)

	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, true)

	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, true)

	End Sub


	''' <summary>
	''' Passes the trailing True to AddCriteria, which plain Equals leaves out.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
	End Sub

    ''' <param name="value">Mod_BY</param>
	''' <param name="QueryOption">
	'''  C   Contains 
	'''  E   Equals
	'''  SW  Strarts with
	'''  EW  Ends with
	'''  
	''' </param>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption as string)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			' An empty or Nothing QueryOption lands in E without the trailing True; unknown codes
			' add nothing.
			If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty then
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
    ''' Adds an isnull criterion on Mod_BY unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub

	''' <summary>
	''' Activ_YN is filtered as a string like the text columns, and no method here limits which
	''' values may be passed.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

	End Sub

	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, true)

	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, true)

	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, true)

	End Sub


	''' <summary>
	''' The same trailing-True variant of Equals as on the other string columns.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
	End Sub

    ''' <param name="value">Activ_YN</param>
	''' <param name="QueryOption">
	'''  C   Contains 
	'''  E   Equals
	'''  SW  Strarts with
	'''  EW  Ends with
	'''  
	''' </param>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption as string)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Return
		End If
			' Dispatches like the other string columns: C, E or empty, SW, EW, then ENC.
			If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty then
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
    ''' Adds an isnull criterion on Activ_YN without checking anything first.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

End Class
