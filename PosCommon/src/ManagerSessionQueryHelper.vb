''' <summary>
''' Adds filter criteria for the manager session table to the query held by the base class. Each
''' call adds to that same query, so criteria from several calls accumulate. Most methods return
''' without adding anything when their input is blank or can't be parsed.
''' </summary>
Public Class ManagerSessionQueryHelper
	Inherits GalriVik.BaseQueryHelper


#Region "Special Query Functions"
    ''' <summary>
    ''' Matches rows whose Last_Query_DT is missing or earlier than value. value is a Date, so there
    ''' is no blank check. A Nothing argument arrives as Date.MinValue, which nothing is less than,
    ''' so only the null half can match.
    ''' </summary>
    Public Sub SetWhere_Last_Query_DT_IsNULL_OR_LessThan(ByVal value As Date)
        Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        ' This criterion opens the parenthesis and QC2 closes it. They must be created in this
        ' order so the two tests form one group.
        QC.StartParen = True
        QC.colname = "Last_Query_DT"
        QC.op = GalriVik.DataqueryOps.IsNull
        QC.DataType = "DateTime"
        ' OrLogic on this first criterion links it to QC2, so a row passes when either test holds.
        QC.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

        Dim QC2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        QC2.EndParen = True
        QC2.colname = "Last_Query_DT"
        QC2.op = GalriVik.DataqueryOps.LessThan
        QC2.value = value
        QC2.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' Matches rows whose Session_Code_TX equals value or is null. A blank value adds neither test,
    ''' so the null half is never added on its own.
    ''' </summary>
    Public Sub SetWhere_Session_Code_TX_Is_OR_IsNull(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        QC.colname = "Session_Code_TX"
        QC.value = value
        QC.op = GalriVik.DataqueryOps._Equals
        ' OrLogic links this Equals test to the IsNull test that follows inside the same
        ' parentheses.
        QC.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
        ' The parenthesis opened here is closed by QC2, so the two must stay in this order.
        QC.StartParen = True

        Dim QC2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        QC2.colname = "Session_Code_TX"
        QC2.op = GalriVik.DataqueryOps.IsNull
        QC2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        QC2.EndParen = True

    End Sub
#End Region


#Region "SetWhere For Manager_Session_ID"

    ''' <summary>
    ''' Sets a Query Where On Manager_Session_ID
	''' (Unique sequential session identifier!)
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Manager_Session_ID_Equals(ByVal value As String)

        ' Blank or whitespace-only text means no filter, and the query is left unchanged.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' IsNumeric runs first so that CDbl and CDec never see non-numeric text. A numeric string
        ' beyond the Decimal range, such as a 30-digit number, still passes both tests and then
        ' throws in CDec.
        If Not IsNumeric(value) Then
            Return
        End If

        ' Zero also means no filter. "0", "0.00" and "-0" all give CDbl 0 and return, so an ID of
        ' zero can't be searched for through this method.
        If CDbl(value) = 0 Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Manager_Session_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a GreaterThen Query Where On Manager_Session_ID
	''' (Unique sequential session identifier!)
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Manager_Session_ID_GreaterThan(ByVal value As String)

        ' Blank text adds nothing, as in _Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Non-numeric text is skipped. There is no zero test here, so "0" does add a filter. The
        ' text goes to AddCriteria as typed, not through CDec.
        If Not IsNumeric(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Manager_Session_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Manager_Session_ID
	''' (Unique sequential session identifier!)
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Manager_Session_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read with no check. An empty list adds
        ' nothing. The entries are not tested with IsNumeric the way the single-value forms are.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Manager_Session_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Manager_Session_ID
	''' (Unique sequential session identifier!)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Manager_Session_ID_IsNull()

        ' Takes no input, so it always adds a criterion. If _IsNotNull is also called on the same
        ' query, both tests are kept.
        m_DataQuery.AddCriteria("Manager_Session_ID",
                              String.Empty,
                              "Decimal",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Manager_Session_ID
	''' (Unique sequential session identifier!)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Manager_Session_ID_IsNotNull()

        ' Always adds the test. No input is checked.
        m_DataQuery.AddCriteria("Manager_Session_ID",
                              String.Empty,
                              "Decimal",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Store_ID"

    ''' <summary>
    ''' Sets a Query Where On Store_ID
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        ' Blank or whitespace-only text adds no Store_ID filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Non-numeric text is skipped before CDbl, which would otherwise throw on it.
        If Not IsNumeric(value) Then
            Return
        End If

        ' A store of zero is treated as no filter. Any spelling that CDbl reads as 0, such as
        ' "0.0", returns here.
        If CDbl(value) = 0 Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a GreaterThen Query Where On Store_ID
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Only the numeric test applies. "0" is not skipped here, unlike _Equals, and the string
        ' is passed on unconverted.
        If Not IsNumeric(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Store_ID
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, since Count is read directly. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Store_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Store_ID
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Store_ID_IsNull()

        ' Always adds the null test. There is no input to check.
        m_DataQuery.AddCriteria("Store_ID",
                              String.Empty,
                              "Decimal",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Store_ID
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Store_ID_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Store_ID",
                              String.Empty,
                              "Decimal",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Emp_ID"

    ''' <summary>
    ''' Sets a Query Where On Emp_ID
	''' (WindowsUser)
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Emp_ID_Equals(ByVal value As String)

        ' Blank text adds no Emp_ID filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' IsNumeric keeps CDbl and CDec from throwing on text such as letters. A 30-digit number
        ' still passes and then fails in CDec, which exceeds the Decimal range.
        If Not IsNumeric(value) Then
            Return
        End If

        ' An employee ID of zero counts as no filter, so "0" and "0.00" both return without a
        ' criterion.
        If CDbl(value) = 0 Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Emp_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a GreaterThen Query Where On Emp_ID
	''' (WindowsUser)
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Emp_ID_GreaterThan(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' No zero test follows, so "0" adds an Emp_ID above zero filter. The text is passed as
        ' typed.
        If Not IsNumeric(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Emp_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Emp_ID
	''' (WindowsUser)
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Emp_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing, and the entries are not checked
        ' as numbers.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Emp_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Emp_ID
	''' (WindowsUser)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Emp_ID_IsNull()

        ' Always adds the test.
        m_DataQuery.AddCriteria("Emp_ID",
                              String.Empty,
                              "Decimal",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Emp_ID
	''' (WindowsUser)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Emp_ID_IsNotNull()

        ' Always adds the test.
        m_DataQuery.AddCriteria("Emp_ID",
                              String.Empty,
                              "Decimal",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Login_DT"

    ''' <summary>
    ''' Sets a Query Where On Login_DT
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_Equals(ByVal value As String)

        ' Blank text adds no Login_DT filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' IsDate guards CDate, so unparsable text is skipped instead of throwing. CDate reads the
        ' text in the current culture, so a day-month string can mean a different day on a machine
        ' set to month-day order.
        If Not IsDate(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Login_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Login_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String)
        ' The two-argument form always passes True for TruncDateField.
        SetWhere_Login_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Login_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <param name="TruncDateField">Truncate Date portion of Datetime Data element when doing Query</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String,
                                ByVal TruncDateField As Boolean)

        ' Only StartValue is tested for blank. EndValue may be Nothing or empty, because IsDate
        ' returns False for both and the Equals branch below is taken.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If

        ' With both ends valid, a Between criterion is built. The ends are used as given, and a
        ' start later than the end is not swapped.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Login_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        Else

            ' When EndValue is missing or not a date, this falls back to Equals on StartValue
            ' alone, still honouring TruncDateField. A StartValue that isn't a date adds nothing,
            ' even if EndValue is a valid date.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Login_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds TRUNC function to database value for Login_DT for Equals Only Case
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_DateTrunc(ByVal value As String)

        ' Same blank and IsDate guards as _Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        ' The only difference from _Equals is that TruncDate is always True here.
        With m_DataQuery.NewQueryCriteria
            .colname = "Login_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With

    End Sub

    ''' <summary>
    ''' Sets a GreaterThan Query Where Clause for Login_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_GreaterThan(ByVal value As Date)

        ' value is a Date, so nothing is validated. A Nothing argument arrives as Date.MinValue
        ' and keeps every non-null Login_DT.
        m_DataQuery.AddCriteria("Login_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a LessThen Query Where Clause for Login_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_LessThan(ByVal value As Date)

        ' A Nothing argument arrives as Date.MinValue, which no stored Login_DT is less than.
        m_DataQuery.AddCriteria("Login_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Login_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Login_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Login_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Login_DT_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Login_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For LogOut_DT"

    ''' <summary>
    ''' Sets a Query Where On LogOut_DT
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_Equals(ByVal value As String)

        ' Blank text adds no LogOut_DT filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' IsDate guards CDate so bad text is skipped rather than thrown on. Parsing follows the
        ' current culture.
        If Not IsDate(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("LogOut_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on LogOut_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String)
        ' Delegates with TruncDateField set to True.
        SetWhere_LogOut_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on LogOut_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <param name="TruncDateField">Truncate Date portion of Datetime Data element when doing Query</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String,
                                ByVal TruncDateField As Boolean)

        ' Only StartValue must be non-blank. A Nothing or empty EndValue just fails IsDate.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If

        ' Both ends parse, so a Between is built in the order given, without swapping.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "LogOut_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        Else

            ' Without a valid EndValue this becomes Equals on StartValue. If StartValue itself
            ' isn't a date, nothing is added.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "LogOut_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds TRUNC function to database value for LogOut_DT for Equals Only Case
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_DateTrunc(ByVal value As String)

        ' Same guards as _Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        ' TruncDate is forced to True here, which is what sets this apart from _Equals.
        With m_DataQuery.NewQueryCriteria
            .colname = "LogOut_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With

    End Sub

    ''' <summary>
    ''' Sets a GreaterThan Query Where Clause for LogOut_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_GreaterThan(ByVal value As Date)

        ' No validation, because Date can't be blank. Nothing arrives as Date.MinValue.
        m_DataQuery.AddCriteria("LogOut_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a LessThen Query Where Clause for LogOut_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_LessThan(ByVal value As Date)

        ' Nothing arrives as Date.MinValue, so this would keep no rows.
        m_DataQuery.AddCriteria("LogOut_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on LogOut_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("LogOut_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on LogOut_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_LogOut_DT_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("LogOut_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Computer_Name_TX"

    ''' <summary>
    ''' Sets a Query Where On Computer_Name_TX
	''' (Workstation)
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Computer_Name_TX_Equals(ByVal value As String)

        ' Whitespace-only text is skipped, but text that passes goes in untrimmed, so " A1 " is
        ' matched with its spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

	''' <summary>
	''' Sets a Query Where On Computer_Name_TX
	''' (Workstation)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Computer_Name_TX_Contains(ByVal value As String)

		' Passes True as the fifth argument, as do all the partial matches and _EqualsNoCase.
		' Plain _Equals is the only string form without it.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Computer_Name_TX
	''' (Workstation)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Computer_Name_TX_StartsWith(ByVal value As String)

		' Blank text adds nothing. The trailing True is passed, as for _Contains.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Computer_Name_TX
	''' (Workstation)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Computer_Name_TX_EndsWith(ByVal value As String)

		' Blank text adds nothing. The value goes in untrimmed.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

    ''' <summary>
    ''' Identical to _Equals except for the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Computer_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

	''' <summary>
	''' Sets a Query Where On Computer_Name_TX
	''' (Workstation)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Computer_Name_TX(ByVal value As String, ByVal QueryOption As String)

		' Blank value adds nothing, whatever QueryOption is.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		' Codes are C, E, SW, EW and ENC, compared as exact strings. Any other code adds nothing.
		' An empty or Nothing QueryOption takes the E branch, because a VB string = comparison
		' treats Nothing as empty.
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			' E is the only branch here that leaves off the trailing True.
			m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Computer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

		End If

	End Sub

    ''' <summary>
    ''' Sets a Query Where On Computer_Name_TX
	''' (Workstation)
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Computer_Name_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Computer_Name_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Computer_Name_TX
	''' (Workstation)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Computer_Name_TX_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Computer_Name_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Computer_Name_TX
	''' (Workstation)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Computer_Name_TX_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Computer_Name_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For IP_Address_TX"

    ''' <summary>
    ''' Sets a Query Where On IP_Address_TX
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_IP_Address_TX_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text is passed untrimmed, so a leading space
        ' becomes part of the match.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

	''' <summary>
	''' Sets a Query Where On IP_Address_TX
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_IP_Address_TX_Contains(ByVal value As String)

		' Blank text adds nothing. The trailing True matches the other partial forms.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On IP_Address_TX
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_IP_Address_TX_StartsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On IP_Address_TX
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_IP_Address_TX_EndsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

	''' <summary>
	''' Sets a Query Where On IP_Address_TX
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_IP_Address_TX(ByVal value As String, ByVal QueryOption As String)

		' A blank value returns before QueryOption is looked at.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		' Accepted codes are C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty
		' picks E.
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

		End If

	End Sub

    ''' <summary>
    ''' Sets a Query Where On IP_Address_TX
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_IP_Address_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "IP_Address_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on IP_Address_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_IP_Address_TX_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("IP_Address_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on IP_Address_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_IP_Address_TX_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("IP_Address_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Creat_DT"

    ''' <summary>
    ''' Sets a Query Where On Creat_DT
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        ' Blank text adds no Creat_DT filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' IsDate guards CDate. The text is read in the current culture, so the same string can
        ' mean different days on machines with different settings.
        If Not IsDate(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Creat_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String)
        ' The two-argument form always truncates.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Creat_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <param name="TruncDateField">Truncate Date portion of Datetime Data element when doing Query</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String,
                                ByVal TruncDateField As Boolean)

        ' Only StartValue is tested for blank. EndValue may be Nothing.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If

        ' Both ends parse, so a Between is built with the ends in the order given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        Else

            ' Without a valid EndValue this is Equals on StartValue. An invalid StartValue adds
            ' nothing.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds TRUNC function to database value for Creat_DT for Equals Only Case
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        ' Same guards as _Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        ' TruncDate is always True here, unlike _Equals.
        With m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With

    End Sub

    ''' <summary>
    ''' Sets a GreaterThan Query Where Clause for Creat_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        ' No validation. A Nothing argument arrives as Date.MinValue.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a LessThen Query Where Clause for Creat_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        ' Nothing arrives as Date.MinValue, which no stored value is less than.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Creat_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Creat_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Creat_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_DT_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Creat_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Creat_BY"

    ''' <summary>
    ''' Sets a Query Where On Creat_BY
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text is matched untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

	''' <summary>
	''' Sets a Query Where On Creat_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

		' Blank text adds nothing. The trailing True matches the other partial forms.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Creat_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Creat_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

	''' <summary>
	''' Sets a Query Where On Creat_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

		' A blank value returns before QueryOption is read.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		' Codes C, E, SW, EW and ENC are matched exactly. Anything else adds nothing, and Nothing
		' or empty falls to E.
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

	End Sub

    ''' <summary>
    ''' Sets a Query Where On Creat_BY
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Creat_BY"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Creat_BY
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_BY_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Creat_BY",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Creat_BY
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Creat_BY_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Creat_BY",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Mod_DT"

    ''' <summary>
    ''' Sets a Query Where On Mod_DT
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' Blank text adds no Mod_DT filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' IsDate guards CDate, and parsing follows the current culture.
        If Not IsDate(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Mod_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String)
        ' Delegates with TruncDateField set to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Mod_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <param name="TruncDateField">Truncate Date portion of Datetime Data element when doing Query</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String,
                                ByVal TruncDateField As Boolean)

        ' Only StartValue is tested for blank.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If

        ' Both ends parse, so a Between is built in the order given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        Else

            ' Without a valid EndValue this becomes Equals on StartValue. An invalid StartValue
            ' adds nothing.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds TRUNC function to database value for Mod_DT for Equals Only Case
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' Same guards as _Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        ' TruncDate is forced to True here.
        With m_DataQuery.NewQueryCriteria
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With

    End Sub

    ''' <summary>
    ''' Sets a GreaterThan Query Where Clause for Mod_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' No validation. Nothing arrives as Date.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a LessThen Query Where Clause for Mod_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        ' Nothing arrives as Date.MinValue and would keep no rows.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Mod_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Mod_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Mod_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_DT_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Mod_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Mod_BY"

    ''' <summary>
    ''' Sets a Query Where On Mod_BY
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text goes in untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

	''' <summary>
	''' Sets a Query Where On Mod_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

		' Blank text adds nothing. The trailing True matches the other partial forms.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Mod_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Mod_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

	''' <summary>
	''' Sets a Query Where On Mod_BY
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

		' A blank value returns before QueryOption is read.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty takes E.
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

	End Sub

    ''' <summary>
    ''' Sets a Query Where On Mod_BY
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Mod_BY"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Mod_BY
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_BY_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Mod_BY",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Mod_BY
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Mod_BY_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Mod_BY",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Last_Query_DT"

    ''' <summary>
    ''' Sets a Query Where On Last_Query_DT
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_Equals(ByVal value As String)

        ' Blank text adds no Last_Query_DT filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' IsDate guards CDate, and the text is read in the current culture.
        If Not IsDate(value) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Last_Query_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Last_Query_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String)
        ' The two-argument form always truncates.
        SetWhere_Last_Query_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets a Query Where Rage on Last_Query_DT
    ''' </summary>
    ''' <param name="StartValue">Starting Value</param>
    ''' <param name="EndValue">Ending Value</param>
    ''' <param name="TruncDateField">Truncate Date portion of Datetime Data element when doing Query</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_Range(ByVal StartValue As String,
                                ByVal EndValue As String,
                                ByVal TruncDateField As Boolean)

        ' Only StartValue is tested for blank.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If

        ' Both ends parse, so a Between is built in the order given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Last_Query_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        Else

            ' Without a valid EndValue this is Equals on StartValue. An invalid StartValue adds
            ' nothing.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Last_Query_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds TRUNC function to database value for Last_Query_DT for Equals Only Case
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_DateTrunc(ByVal value As String)

        ' Same guards as _Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        ' TruncDate is always True here.
        With m_DataQuery.NewQueryCriteria
            .colname = "Last_Query_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With

    End Sub

    ''' <summary>
    ''' Sets a GreaterThan Query Where Clause for Last_Query_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_GreaterThan(ByVal value As Date)

        ' No validation. Nothing arrives as Date.MinValue.
        m_DataQuery.AddCriteria("Last_Query_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sets a LessThen Query Where Clause for Last_Query_DT
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_LessThan(ByVal value As Date)

        ' Nothing arrives as Date.MinValue. To include null rows as well, use
        ' SetWhere_Last_Query_DT_IsNULL_OR_LessThan.
        m_DataQuery.AddCriteria("Last_Query_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Last_Query_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Last_Query_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Last_Query_DT
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Last_Query_DT_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Last_Query_DT",
                              String.Empty,
                              "DateTime",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Active_YN"

    ''' <summary>
    ''' Sets a Query Where On Active_YN
	''' (Active?)
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Active_YN_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. The value is not limited to any set of letters.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

	''' <summary>
	''' Sets a Query Where On Active_YN
	''' (Active?)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Active_YN_Contains(ByVal value As String)

		' Blank text adds nothing. The trailing True matches the other partial forms.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Active_YN
	''' (Active?)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Active_YN_StartsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Active_YN
	''' (Active?)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Active_YN_EndsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Active_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

	''' <summary>
	''' Sets a Query Where On Active_YN
	''' (Active?)
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Active_YN(ByVal value As String, ByVal QueryOption As String)

		' A blank value returns before QueryOption is read.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty falls to E.
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Active_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

		End If

	End Sub

    ''' <summary>
    ''' Sets a Query Where On Active_YN
	''' (Active?)
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Active_YN_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Active_YN"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Active_YN
	''' (Active?)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Active_YN_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Active_YN",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Active_YN
	''' (Active?)
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Active_YN_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Active_YN",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Session_Hash_TX"

    ''' <summary>
    ''' Sets a Query Where On Session_Hash_TX
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text is matched untrimmed, with the case it
        ' was given in.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Hash_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX_Contains(ByVal value As String)

        ' Blank text adds nothing. The trailing True matches the other partial forms.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Hash_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX_StartsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Hash_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX_EndsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Session_Hash_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Hash_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX(ByVal value As String, ByVal QueryOption As String)

        ' A blank value returns before QueryOption is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty picks E.
        If QueryOption = "C" Then

            m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then

            m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then

            m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Session_Hash_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Hash_TX
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Session_Hash_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Session_Hash_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Session_Hash_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Session_Hash_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Hash_TX_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Session_Hash_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Windows_User_TX"

    ''' <summary>
    ''' Sets a Query Where On Windows_User_TX
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text goes in untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Windows_User_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX_Contains(ByVal value As String)

        ' Blank text adds nothing. The trailing True matches the other partial forms.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Windows_User_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX_StartsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Windows_User_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX_EndsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Windows_User_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Windows_User_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX(ByVal value As String, ByVal QueryOption As String)

        ' A blank value returns before QueryOption is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty falls to E.
        If QueryOption = "C" Then

            m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then

            m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then

            m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Windows_User_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Windows_User_TX
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Windows_User_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Windows_User_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Windows_User_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Windows_User_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Windows_User_TX_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Windows_User_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Session_Code_TX"

    ''' <summary>
    ''' Sets a Query Where On Session_Code_TX
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. This never adds a null test;
        ' SetWhere_Session_Code_TX_Is_OR_IsNull covers that case.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Code_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX_Contains(ByVal value As String)

        ' Blank text adds nothing. The trailing True matches the other partial forms.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Code_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX_StartsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Code_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX_EndsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Session_Code_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Code_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX(ByVal value As String, ByVal QueryOption As String)

        ' A blank value returns before QueryOption is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty takes E.
        If QueryOption = "C" Then

            m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then

            m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then

            m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Session_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Session_Code_TX
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Session_Code_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Session_Code_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Session_Code_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Session_Code_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Session_Code_TX_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Session_Code_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Logout_Reason_TX"

    ''' <summary>
    ''' Sets a Query Where On Logout_Reason_TX
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text goes in untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Logout_Reason_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX_Contains(ByVal value As String)

        ' Blank text adds nothing. The trailing True matches the other partial forms.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Logout_Reason_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX_StartsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Logout_Reason_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX_EndsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Logout_Reason_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Logout_Reason_TX
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX(ByVal value As String, ByVal QueryOption As String)

        ' A blank value returns before QueryOption is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty picks E.
        If QueryOption = "C" Then

            m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then

            m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then

            m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("Logout_Reason_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where On Logout_Reason_TX
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Logout_Reason_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Logout_Reason_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Logout_Reason_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Logout_Reason_TX
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Logout_Reason_TX_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Logout_Reason_TX",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For Name"

    ''' <summary>
    ''' Sets a Query Where On Name
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Name_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text goes in untrimmed, so surrounding spaces
        ' take part in the match.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

	''' <summary>
	''' Sets a Query Where On Name
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Name_Contains(ByVal value As String)

		' Blank text adds nothing. The trailing True matches the other partial forms.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Name
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Name_StartsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub

	''' <summary>
	''' Sets a Query Where On Name
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Name_EndsWith(ByVal value As String)

		' Blank text adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

	''' <summary>
	''' Sets a Query Where On Name
	''' </summary>
	''' <param name="value">Property Value</param>
	''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

	Public Sub SetWhere_Name(ByVal value As String, ByVal QueryOption As String)

		' A blank value returns before QueryOption is read.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
			Return
		End If

		' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty falls to E.
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)

		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)

		End If

	End Sub

    ''' <summary>
    ''' Sets a Query Where On Name
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Name_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Name"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on Name
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Name_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("Name",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on Name
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_Name_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("Name",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For UserName"

    ''' <summary>
    ''' Sets a Query Where On UserName
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. Accepted text goes in untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserName
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName_Contains(ByVal value As String)

        ' Blank text adds nothing. The trailing True matches the other partial forms.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserName
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName_StartsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserName
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName_EndsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserName
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName(ByVal value As String, ByVal QueryOption As String)

        ' A blank value returns before QueryOption is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty picks E.
        If QueryOption = "C" Then

            m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then

            m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then

            m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserName
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "UserName"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on UserName
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("UserName",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on UserName
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserName_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("UserName",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "SetWhere For UserNum"

    ''' <summary>
    ''' Sets a Query Where On UserNum
    ''' </summary>
    ''' <param name="value">Property Value (String)</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum_Equals(ByVal value As String)

        ' UserNum is passed with the "String" type and gets no IsNumeric or zero test, unlike the
        ' ID columns. Any non-blank text is accepted, and "0" does add a filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserNum
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum_Contains(ByVal value As String)

        ' Blank text adds nothing. The trailing True matches the other partial forms.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserNum
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum_StartsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserNum
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum_EndsWith(ByVal value As String)

        ' Blank text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same as _Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_UserNum_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Add the query
        m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserNum
    ''' </summary>
    ''' <param name="value">Property Value</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum(ByVal value As String, ByVal QueryOption As String)

        ' A blank value returns before QueryOption is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Codes C, E, SW, EW and ENC. Unknown codes add nothing, and Nothing or empty falls to E.
        If QueryOption = "C" Then

            m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then

            m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then

            m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

            m_DataQuery.AddCriteria("UserNum", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where On UserNum
    ''' </summary>
    ''' <param name="values">List of Property Values</param>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing. An empty list adds nothing, and entries are not checked as
        ' numbers.
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "UserNum"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is Null on UserNum
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum_IsNull()

        ' Always adds the null test.
        m_DataQuery.AddCriteria("UserNum",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sets a Query Where Is is Not Null on UserNum
    ''' </summary>
    ''' <remarks>Automatically created by GoodCodeCSharpV5</remarks>

    Public Sub SetWhere_UserNum_IsNotNull()

        ' Always adds the not-null test.
        m_DataQuery.AddCriteria("UserNum",
                              String.Empty,
                              "String",
                              GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

End Class
