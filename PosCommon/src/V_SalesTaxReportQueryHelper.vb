Imports GalriVik

''' <summary>
''' Each SetWhere_ method adds at most one criteria to the inherited query, and repeated calls add
''' more. Methods that take text return quietly on blank or unparsable input instead of throwing, so
''' an unset field means no filter.
''' </summary>
Public Class V_SalesTaxReportQueryHelper
    Inherits BaseQueryHelper

    Sub New()

    End Sub

#Region " Add Where Criteria "
	#Region " Add Where Criteria for Column:Sale_DT "
	''' <summary>
	''' Add equals value criteria for column 'Sale_DT'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
	
            ' Blank or non-date text adds nothing. Unlike the range and DateTrunc methods, no
            ' TruncDate flag is set here.
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
                Exit Sub
            End If
            If Not IsDate(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add equals value criteria for column 'Sale_DT'.
	''' </summary>
	''' <param name="StartValue">The criteria value start range.</param>
	''' <param name="EndValue">The criteria value end range.</param>
Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
	    ' This overload always passes True for TruncDateField, as SetWhere_Sale_DT_DateTrunc does.
	    ' Call the three-argument form to pass False.
	    SetWhere_Sale_DT_Range(StartValue, EndValue, True)
End Sub
    ''' <summary>
    ''' Start alone gives an equals test on that date; start and end give a between test. An end
    ''' that is not a date, or is Nothing, falls back to the equals test on the start date rather
    ''' than an open range. TruncDateField is copied to the criteria in both branches.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A missing or blank start adds nothing, even when the end is a valid date. An end-only
        ' bound must go through SetWhere_Sale_DT_LessThan.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        ' IsDate and CDate read the text with the current culture, so the same string can parse to
        ' a different day, or fail, under other regional settings. IsDate(Nothing) is False, so a
        ' Nothing end takes the start-only branch below.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim c As DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
            c.colname = "Sale_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = DataqueryOps.Between
            c.TruncDate = TruncDateField
            Exit Sub
        End If

        If IsDate(StartValue) Then
            Dim c As DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
            c.colname = "Sale_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            c.DataType = "DateTime"
            Exit Sub
        End If

    End Sub

	''' <summary>
	''' Add trunced date equals value criteria for column 'Sale_DT'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)

	
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
                Exit Sub
            End If
            If Not IsDate(value) Then
                Exit Sub
            End If
            ' Same criteria as the start-only branch of SetWhere_Sale_DT_Range, with TruncDate
            ' fixed to True.
            Dim c As DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
            c.colname = "Sale_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Sale_DT'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)

	' The DateTime parameter means no parsing and no empty check happen, and no TruncDate flag is
	' set. The value is used as given.
	m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add less than value criteria for column 'Sale_DT'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)

	' As with GreaterThan, the value is used as given with no TruncDate flag. Pairing the two
	' gives a range with both ends excluded.
	m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Sale_DT'.
	''' </summary>
	Public Sub SetWhere_Sale_DT_IsNull()

	m_DataQuery.AddCriteria("Sale_DT", String.Empty , "DateTime", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Sale_DT'.
	''' </summary>
	Public Sub SetWhere_Sale_DT_IsNotNull()

	m_DataQuery.AddCriteria("Sale_DT", String.Empty , "DateTime", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Store_ID "
	''' <summary>
	''' Add equals value criteria for column 'Store_ID'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        ' Trim is used only for the blank test. The untrimmed text is what IsNumeric, CDbl and
        ' CDec receive.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter here: "0", "0.00" and "-0" all add nothing, so this method
            ' cannot select rows whose Store_ID is zero. SetWhere_Store_ID_IN_List has no zero
            ' rule and takes "0" as an entry.
            If CDbl(value) = 0 Then Exit Sub

        ' IsNumeric accepts text that CDbl can hold but CDec cannot, such as "1E30". CDec then
        ' throws OverflowException instead of skipping. Ordinary input converts directly, e.g.
        ' "12.50" becomes 12.5D.
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Store_ID'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	' Unlike the equals method, the original string is passed rather than a converted Decimal, and
	' zero is allowed, so "0" gives Store_ID > 0.
	m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Store_ID'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      ' Reached for an empty list, which adds no criteria. A Nothing list does not get here; it
      ' throws NullReferenceException on the Count read above.
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Store_ID"
    c.op = DataqueryOps.InQuery
    ' Entries go in as strings with no IsNumeric check and no DataType, unlike the equals and
    ' greater-than methods for this column.
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Store_ID'.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNull()

	m_DataQuery.AddCriteria("Store_ID", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Store_ID'.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNotNull()

	m_DataQuery.AddCriteria("Store_ID", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Store_Name_TX "
	''' <summary>
	''' Add equals value criteria for column 'Store_Name_TX'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)

        ' Whitespace-only text adds nothing. Otherwise the value is passed untrimmed, so leading
        ' or trailing spaces take part in the match.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add contains value criteria for column 'Store_Name_TX'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
        Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)

            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            ' Contains, StartsWith and EndsWith all pass the same trailing True that EqualsNoCase
            ' uses.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)

        End Sub

	''' <summary>
	''' Add starts with value criteria for column 'Store_Name_TX'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Add ends with value criteria for column 'Store_Name_TX'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)

	End Sub

	''' <summary>
	''' Add equalsNC value criteria for column 'Store_Name_TX'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	' The only difference from SetWhere_Store_Name_TX_Equals is the trailing True.
	m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' Add value criteria for column 'Store_Name_TX'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' QueryOption picks the test: "C", "E", "SW", "EW" or "ENC". Any other code adds no
        ' criteria and raises no error.
        If QueryOption = "C" Then   ' Contains
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        ' A Nothing QueryOption also lands here, because the Visual Basic = operator treats
        ' Nothing as equal to String.Empty. This is the only branch without the trailing True,
        ' which is all that separates it from "ENC".
        If QueryOption = "E" Or QueryOption = String.Empty Then   ' Equals
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then   ' Starts with
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then   ' Ends with
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        ' An empty option is taken by the Equals branch above, so only "ENC" reaches this branch.
        If QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals without case
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Store_Name_TX'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Store_Name_TX"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Store_Name_TX'.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IsNull()

	m_DataQuery.AddCriteria("Store_Name_TX", String.Empty , "String", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Store_Name_TX'.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IsNotNull()

	m_DataQuery.AddCriteria("Store_Name_TX", String.Empty , "String", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Reg_Num_NR "
	''' <summary>
	''' Add equals value criteria for column 'Reg_Num_NR'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Same zero rule as Store_ID: any value equal to zero adds nothing, so a zero register
            ' number cannot be matched here.
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Reg_Num_NR'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	' The original string is passed, not a Decimal, and "0" is accepted, giving Reg_Num_NR > 0.
	m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Reg_Num_NR'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Reg_Num_NR"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Reg_Num_NR'.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_IsNull()

	m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Reg_Num_NR'.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_IsNotNull()

	m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:POS_Sale_NR "
	''' <summary>
	''' Add equals value criteria for column 'POS_Sale_NR'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Any value equal to zero adds nothing, so a zero sale number cannot be matched here.
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'POS_Sale_NR'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'POS_Sale_NR'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "POS_Sale_NR"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'POS_Sale_NR'.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_IsNull()

	m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'POS_Sale_NR'.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_IsNotNull()

	m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Activ_YN "
	''' <summary>
	''' Add equals value criteria for column 'Activ_YN'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add contains value criteria for column 'Activ_YN'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
        Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

        End Sub

	''' <summary>
	''' Add starts with value criteria for column 'Activ_YN'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Add ends with value criteria for column 'Activ_YN'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

	End Sub

	''' <summary>
	''' Add equalsNC value criteria for column 'Activ_YN'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
	' The only difference from SetWhere_Activ_YN_Equals is the trailing True.
	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' Add value criteria for column 'Activ_YN'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

        ' QueryOption picks the test: "C", "E", "SW", "EW" or "ENC". Any other code adds no
        ' criteria and raises no error.
        If QueryOption = "C" Then   ' Contains
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        ' A Nothing QueryOption also lands here, since the = operator treats Nothing as equal to
        ' String.Empty. The missing trailing True is the only difference from "ENC".
        If QueryOption = "E" Or QueryOption = String.Empty Then   ' Equals
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then   ' Starts with
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then   ' Ends with
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        ' An empty option is taken by the Equals branch above, so only "ENC" reaches this branch.
        If QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals without case
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Activ_YN'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Activ_YN"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Activ_YN'.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()

	m_DataQuery.AddCriteria("Activ_YN", String.Empty , "String", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Activ_YN'.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNotNull()

	m_DataQuery.AddCriteria("Activ_YN", String.Empty , "String", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Sale_ID "
	''' <summary>
	''' Add equals value criteria for column 'Sale_ID'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Any value equal to zero adds nothing, so a zero Sale_ID cannot be matched here.
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Sale_ID'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Sale_ID'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Sale_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Sale_ID"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Sale_ID'.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNull()

	m_DataQuery.AddCriteria("Sale_ID", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Sale_ID'.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNotNull()

	m_DataQuery.AddCriteria("Sale_ID", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Gross_Sales "
	''' <summary>
	''' Add equals value criteria for column 'Gross_Sales'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Gross_Sales_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter, so sales with zero gross cannot be selected here; use the IN
            ' list with "0".
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("Gross_Sales", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Gross_Sales'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Gross_Sales_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	' The original string is passed, not a Decimal, and "0" is accepted, so "0" selects every
	' positive gross.
	m_DataQuery.AddCriteria("Gross_Sales", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Gross_Sales'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Gross_Sales_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Gross_Sales"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Gross_Sales'.
	''' </summary>
	Public Sub SetWhere_Gross_Sales_IsNull()

	m_DataQuery.AddCriteria("Gross_Sales", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Gross_Sales'.
	''' </summary>
	Public Sub SetWhere_Gross_Sales_IsNotNull()

	m_DataQuery.AddCriteria("Gross_Sales", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Taxable_Sales "
	''' <summary>
	''' Add equals value criteria for column 'Taxable_Sales'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Taxable_Sales_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter, so sales with no taxable amount cannot be selected here; use
            ' the IN list with "0".
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("Taxable_Sales", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Taxable_Sales'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Taxable_Sales_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	m_DataQuery.AddCriteria("Taxable_Sales", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Taxable_Sales'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Taxable_Sales_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Taxable_Sales"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Taxable_Sales'.
	''' </summary>
	Public Sub SetWhere_Taxable_Sales_IsNull()

	m_DataQuery.AddCriteria("Taxable_Sales", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Taxable_Sales'.
	''' </summary>
	Public Sub SetWhere_Taxable_Sales_IsNotNull()

	m_DataQuery.AddCriteria("Taxable_Sales", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Tax "
	''' <summary>
	''' Add equals value criteria for column 'Tax'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Tax_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter, so sales that charged no tax cannot be selected here; use the
            ' IN list with "0".
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("Tax", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Tax'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Tax_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	' The original string is passed, not a Decimal, and "0" is accepted, so "0" selects every sale
	' with positive tax.
	m_DataQuery.AddCriteria("Tax", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Tax'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Tax_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Tax"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Tax'.
	''' </summary>
	Public Sub SetWhere_Tax_IsNull()

	m_DataQuery.AddCriteria("Tax", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Tax'.
	''' </summary>
	Public Sub SetWhere_Tax_IsNotNull()

	m_DataQuery.AddCriteria("Tax", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:MfgDisc "
	''' <summary>
	''' Add equals value criteria for column 'MfgDisc'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_MfgDisc_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter, so rows without a manufacturer discount cannot be selected
            ' here.
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("MfgDisc", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'MfgDisc'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_MfgDisc_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	m_DataQuery.AddCriteria("MfgDisc", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'MfgDisc'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_MfgDisc_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "MfgDisc"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'MfgDisc'.
	''' </summary>
	Public Sub SetWhere_MfgDisc_IsNull()

	m_DataQuery.AddCriteria("MfgDisc", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'MfgDisc'.
	''' </summary>
	Public Sub SetWhere_MfgDisc_IsNotNull()

	m_DataQuery.AddCriteria("MfgDisc", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:TaxableMfgDisc "
	''' <summary>
	''' Add equals value criteria for column 'TaxableMfgDisc'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_TaxableMfgDisc_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter, as for MfgDisc.
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("TaxableMfgDisc", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'TaxableMfgDisc'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_TaxableMfgDisc_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	m_DataQuery.AddCriteria("TaxableMfgDisc", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'TaxableMfgDisc'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_TaxableMfgDisc_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "TaxableMfgDisc"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'TaxableMfgDisc'.
	''' </summary>
	Public Sub SetWhere_TaxableMfgDisc_IsNull()

	m_DataQuery.AddCriteria("TaxableMfgDisc", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'TaxableMfgDisc'.
	''' </summary>
	Public Sub SetWhere_TaxableMfgDisc_IsNotNull()

	m_DataQuery.AddCriteria("TaxableMfgDisc", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:EbtTotal "
	''' <summary>
	''' Add equals value criteria for column 'EbtTotal'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_EbtTotal_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter, so sales with no EbtTotal cannot be selected here; use the IN
            ' list with "0".
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("EbtTotal", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'EbtTotal'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_EbtTotal_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	m_DataQuery.AddCriteria("EbtTotal", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'EbtTotal'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_EbtTotal_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "EbtTotal"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'EbtTotal'.
	''' </summary>
	Public Sub SetWhere_EbtTotal_IsNull()

	m_DataQuery.AddCriteria("EbtTotal", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'EbtTotal'.
	''' </summary>
	Public Sub SetWhere_EbtTotal_IsNotNull()

	m_DataQuery.AddCriteria("EbtTotal", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

	#Region " Add Where Criteria for Column:Non_Taxable_Sales "
	''' <summary>
	''' Add equals value criteria for column 'Non_Taxable_Sales'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Non_Taxable_Sales_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
            ' Zero means no filter, so sales with no non-taxable amount cannot be selected here;
            ' use the IN list with "0".
            If CDbl(value) = 0 Then Exit Sub
	m_DataQuery.AddCriteria("Non_Taxable_Sales", CDec(value), "Decimal", DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Add greater than value criteria for column 'Non_Taxable_Sales'.
	''' </summary>
	''' <param name="value">The criteria value.</param>
	Public Sub SetWhere_Non_Taxable_Sales_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub
	m_DataQuery.AddCriteria("Non_Taxable_Sales", value, "Decimal", DataqueryOps.GreaterThan)

	End Sub

	''' <summary>
	''' Add IN values criteria for column 'Non_Taxable_Sales'.
	''' </summary>
	''' <param name="values">The criteria values.</param>
	Public Sub SetWhere_Non_Taxable_Sales_IN_List(ByVal values As System.Collections.Generic.List(Of String))
 ' Check for values count
    If Not values.Count > 0 Then
      Return
    End If
    	' Create criteria 
    Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
    c.colname = "Non_Taxable_Sales"
    c.op = DataqueryOps.InQuery
    c.StaticInValues = values

	End Sub

	''' <summary>
	''' Add is null criteria for column 'Non_Taxable_Sales'.
	''' </summary>
	Public Sub SetWhere_Non_Taxable_Sales_IsNull()

	m_DataQuery.AddCriteria("Non_Taxable_Sales", String.Empty , "Decimal", DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Add is not null criteria for column 'Non_Taxable_Sales'.
	''' </summary>
	Public Sub SetWhere_Non_Taxable_Sales_IsNotNull()

	m_DataQuery.AddCriteria("Non_Taxable_Sales", String.Empty , "Decimal", DataqueryOps.IsNotNull)

	End Sub

#End Region

#End Region

End Class
