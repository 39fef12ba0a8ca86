Imports GalriVik

''' <summary>
''' Builds filters on the customer invoice view by adding criteria to m_DataQuery, which this class
''' gets from BaseQueryHelper. Every single-value setter skips Nothing, empty or whitespace-only
''' input instead of failing, so an unfilled field adds no filter.
''' </summary>
Public Class V_CustInfoForInvoiceQueryHelper : Inherits BaseQueryHelper
    ''' <summary>
    ''' Adds no state of its own. Every setter below writes into the inherited m_DataQuery, so
    ''' criteria accumulate in whatever that field holds once MyBase.New has run.
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub


#Region "Where Clauses"
    ''' <summary>
    ''' Worked example: "2.50" passes the three checks, CDbl gives 2.5, which is not zero, and
    ''' CDec(2.5) is added as a Decimal equality on Cust_ID. By contrast, "abc" fails IsNumeric and
    ''' "0" is stopped by the zero test, so neither adds anything.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so value.Trim never runs on Nothing and IsNumeric never sees an
        ' empty string.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' A zero ID adds no filter, so "0", "0.00" and "-0" leave Cust_ID unrestricted, just
            ' as a non-numeric string does.
            If CDbl(value) <> 0 Then
                ' CDec can overflow where CDbl does not. A numeric string beyond Decimal range,
                ' such as "1E30", passes both checks above and then throws OverflowException here.
                m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Nothing trims or converts the string here, so " 5" passes IsNumeric and reaches AddCriteria
    ''' with its leading space still in place. The "Decimal" tag is the only type information the
    ''' criterion gets.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike the Equals form, the raw string is passed without conversion and zero is not
            ' skipped. "0" therefore filters to IDs above zero, and no overflow can occur here.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Unlike the single-value setters, the list entries are never checked one by one. A list such
    ''' as {"3", "abc", ""} counts as non-empty, and its entries are used unchanged.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list is
        ' skipped.
        If values.Count > 0 Then
            ' AddCriteria, as the other setters call it, takes one value. For that reason a list
            ' criterion is built here field by field on a fresh criteria object.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Cust_ID"
            CustomCriteria.op = DataqueryOps.InQuery
            ' The strings are kept exactly as given: no trim, no IsNumeric check and no zero skip.
            ' A "0" or "x" in the list therefore lands in the criterion even though the
            ' single-value setters treat this column as Decimal.
            CustomCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        ' Takes no input, so every call adds this criterion.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        ' Takes no input, so every call adds this criterion.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Negative numbers are not rejected. "-3" passes IsNumeric, CDbl gives -3, which is not zero,
    ''' and Address_ID = -3 is added.
    ''' </summary>
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Same rules as SetWhere_Cust_ID_Equals. Zero and non-numeric input add nothing, and a
            ' value beyond Decimal range throws in CDec.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' A negative bound such as "-1" is accepted as is. With no zero skip, "0" also adds a filter
    ''' on Address_ID.
    ''' </summary>
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string is passed and zero is not skipped, as in
            ' SetWhere_Cust_ID_GreaterThan.
            m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    Public Sub SetWhere_Address_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A new criteria object is needed for each call, so the criterion for one column never
            ' shares fields with another.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Address_ID"
            CustomCriteria.op = DataqueryOps.InQuery
            ' The Address_ID strings stay strings here, even though AddCriteria receives this
            ' column with a "Decimal" tag in the other setters.
            CustomCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Address_ID_IsNull()
        ' String.Empty fills the value argument because a null test has no operand to compare.
        ' Like every other method here, it returns nothing and relies on m_DataQuery to hold the
        ' result.
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Address_ID_IsNotNull()
        ' This takes no input and has no guard, so each call reaches AddCriteria. What repeated or
        ' opposing calls (IsNull and IsNotNull together) produce depends on AddCriteria.
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' Whitespace-only input is skipped, but the untrimmed value is what gets matched, so " ab"
        ' keeps its leading space.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No fifth argument is passed here. That is the only difference from
            ' SetWhere_Address_TX_EqualsNoCase further down.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth argument. Across
    ''' the text columns, only the plain Equals form and the E option of the combined setter leave
    ''' it off.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The text goes in untrimmed, so " 12" as a prefix keeps its leading space. Only input made
    ''' entirely of whitespace is dropped by the guard.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    ''' <summary>
    ''' The guard matches the other text setters: Nothing, "" and "   " return without touching
    ''' m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' Differs from SetWhere_Address_TX_Equals only by the True passed as the last argument.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Options are tested in order and each match returns, so one call adds at most one
            ' criterion. An option other than C, E, SW, EW or ENC adds nothing.
            If QueryOption = "C" Then
                ' C, SW, EW and ENC pass True as the last argument. Only E and the empty option
                ' leave it off.
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
                ' Returning here stops the later If tests from also matching. That matters because
                ' the E test and the ENC test both accept String.Empty.
                Return
            End If
            ' A QueryOption of Nothing also selects this exact match, because VB compares Nothing
            ' as equal to an empty string.
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            ' Worked example: SetWhere_Address_TX("Main", "SW") fails the C and E tests, matches
            ' here, adds a StartsWith criterion with True, and returns.
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            ' If the value passes the guard but QueryOption is "X", every test including this one
            ' fails and the method ends without adding anything.
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" reaches this call. Nothing and an empty option were already handled by
            ' the E test, which returned.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' This repeats the list-criterion pattern for Address_TX. The column name is set as a
            ' literal string, so a typo here would go unnoticed when the code compiles.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Address_TX"
            CustomCriteria.op = DataqueryOps.InQuery
            ' Entries are not trimmed. The entry " Main" and the entry "Main" stay distinct
            ' strings in the list.
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Address_TX_IsNull()
        ' The "String" tag differs from the Decimal null tests above. Apart from that tag, only
        ' the column name sets these apart.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Address_TX_IsNotNull()
        ' This runs with no guard, so every call reaches AddCriteria.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Worked example: "0.0" passes IsNumeric, but CDbl gives 0, so no Cust_Card_ID filter is
    ''' added. By contrast, "1e2" passes both tests and is added as the Decimal 100.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Same rules as SetWhere_Cust_ID_Equals. Zero and non-numeric input add nothing, and a
            ' value beyond Decimal range throws in CDec.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Cust_Card_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Zero is not skipped, unlike the Equals setter for this column. "0" therefore restricts
    ''' Cust_Card_ID to values above zero, while "abc" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string is passed and zero is not skipped, as in
            ' SetWhere_Cust_ID_GreaterThan.
            m_DataQuery.AddCriteria("Cust_Card_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    Public Sub SetWhere_Cust_Card_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A list criterion for Cust_Card_ID is assembled on a fresh object. Its values are the
            ' caller's strings, with no numeric check.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Cust_Card_ID"
            CustomCriteria.op = DataqueryOps.InQuery
            ' Empty strings and non-numeric entries inside the list are kept. Only a list with
            ' Count 0 is rejected, and a Nothing list throws at the Count check.
            CustomCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Cust_Card_ID_IsNull()
        ' This takes no input and adds the null test on Cust_Card_ID with the "Decimal" tag,
        ' matching the single-value setters for this column.
        m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Cust_Card_ID_IsNotNull()
        ' The non-null test on Cust_Card_ID is added with the same "Decimal" tag and no guard.
        m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' The Card_TX text is matched untrimmed. " 4111" keeps its space, while input made only of
    ''' blanks adds no filter.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' True is passed as the fifth argument, as in every pattern setter in this class.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The guard needs value.Trim to be non-empty, but the untrimmed value is what gets passed to
    ''' StartsWith.
    ''' </summary>
    Public Sub SetWhere_Card_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    ''' <summary>
    ''' Same guard and same fifth argument as the other Card_TX pattern setters. Only the operator
    ''' changes.
    ''' </summary>
    Public Sub SetWhere_Card_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' This matches SetWhere_Card_TX_Equals except for the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Card_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Worked example: SetWhere_Card_TX("4111", Nothing) skips the C test. Nothing compares equal
    ''' to String.Empty, so the E branch adds a plain equality with no fifth argument and returns.
    ''' </summary>
    Public Sub SetWhere_Card_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
                ' Each Return ends the call after one criterion, so the order of these tests
                ' decides which operator wins when options overlap.
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            ' "SW" is compared exactly as written. An option with extra spaces, such as "SW ",
            ' matches none of the tests.
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call, since the E test above already took the empty
                ' option and returned.
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Card_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' The Card_TX list criterion has the same shape as the other IN_List setters: a column
            ' name, the InQuery operator and the caller's strings.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Card_TX"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Card_TX_IsNull()
        ' The null test on Card_TX uses the "String" tag and takes no input.
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Card_TX_IsNotNull()
        ' The non-null test on Card_TX is added each time this is called.
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Card_Name_TX follows the same single-value pattern. Nothing, "" and blanks-only input are
    ''' ignored, and any other text is matched as given.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' The True fifth argument ties this to the other pattern setters. The plain Equals above has
    ''' no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Untrimmed input means a prefix such as "J " keeps its trailing space when it reaches
    ''' StartsWith.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    ''' <summary>
    ''' Same guard as the other Card_Name_TX setters. Only the EndsWith operator differs.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' This differs from SetWhere_Card_Name_TX_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Worked example: SetWhere_Card_Name_TX("Lee", "EW") fails the C, E and SW tests, then adds an
    ''' EndsWith criterion with True and returns. With "Z" as the option, nothing is added.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
                ' This Return keeps a "C" call from reaching the later tests.
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" gets here. The empty option is handled by the E test above.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Card_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A Card_Name_TX list criterion is built from the caller's strings as they are.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Card_Name_TX"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Card_Name_TX_IsNull()
        ' The null test on Card_Name_TX is added with no guard.
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Card_Name_TX_IsNotNull()
        ' The non-null test on Card_Name_TX is added with no guard.
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    Public Sub SetWhere_Home_Phone_TX_Equals(ByVal value As String)
        ' Whitespace-only input is skipped, but the phone text is matched untrimmed, spaces
        ' included.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Phone text goes in exactly as typed. "555" and "555 " are different search strings for
    ''' Contains.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The prefix is passed untrimmed with the True fifth argument, like the other StartsWith
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    ''' <summary>
    ''' Same guard as the other Home_Phone_TX setters. Whitespace-only input adds no filter.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' This differs from SetWhere_Home_Phone_TX_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Worked example: SetWhere_Home_Phone_TX("555", "C") matches the first test, adds a Contains
    ''' criterion with True, and returns before any other option is checked.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' The Or here evaluates both comparisons, which is harmless because string equality
            ' has no side effects.
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" reaches this call, because the empty option already returned through the
            ' E branch.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Home_Phone_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A Home_Phone_TX list criterion is built from unconverted strings, with no trimming
            ' of the entries.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Home_Phone_TX"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Home_Phone_TX_IsNull()
        ' The null test on Home_Phone_TX takes no input.
        m_DataQuery.AddCriteria("Home_Phone_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Home_Phone_TX_IsNotNull()
        m_DataQuery.AddCriteria("Home_Phone_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Fax_Phone_TX follows the same rules as Home_Phone_TX: a blank value is skipped and the text
    ''' is matched untrimmed.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' True is passed as the fifth argument, matching every pattern setter in this class.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix is passed as given, so leading or trailing spaces become part of the match text.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    ''' <summary>
    ''' The guard and the fifth argument are the same as in the other Fax_Phone_TX pattern setters.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    Public Sub SetWhere_Fax_Phone_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Worked example: SetWhere_Fax_Phone_TX("  ", "C") adds nothing, because value.Trim is empty,
    ''' so the option is never examined.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" arrives here. Nothing and "" were handled by the E test.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Fax_Phone_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A Fax_Phone_TX list criterion is built the same way as in the other IN_List setters.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Fax_Phone_TX"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Fax_Phone_TX_IsNull()
        m_DataQuery.AddCriteria("Fax_Phone_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Fax_Phone_TX_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Phone_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Cell_Phone_TX uses the same guard as the other text columns, so an unfilled field adds no
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' The search text is passed untrimmed with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Cell_Phone_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    Public Sub SetWhere_Cell_Phone_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    ''' <summary>
    ''' This differs from SetWhere_Cell_Phone_TX_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Worked example: SetWhere_Cell_Phone_TX("07", "") matches the E test through String.Empty,
    ''' adds a plain equality with no fifth argument, and returns.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Cell_Phone_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A Cell_Phone_TX list criterion is built on a fresh object with the InQuery operator.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Cell_Phone_TX"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_TX_IsNull()
        m_DataQuery.AddCriteria("Cell_Phone_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Cell_Phone_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Phone_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Notes_TX text is matched as given. A note with surrounding spaces must match those spaces
    ''' exactly.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' For free text, Contains is the one operator here that can match inside the note, and it
    ''' passes True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Worked example: SetWhere_Notes_TX("late", "ENC") fails the C, E, SW and EW tests and reaches
    ''' the last branch, which adds an equality with True.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A Notes_TX list criterion is built from the caller's strings, with no trim or blank
            ' check on the entries.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Notes_TX"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_Equals(ByVal value As String)
        ' The flag is matched as text, exactly as given and untrimmed. Whitespace-only input adds
        ' no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' The flag column accepts every text operator, so Contains with "Y" is passed through like any
    ''' other text value.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    Public Sub SetWhere_Tax_Exempt_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' The same option dispatch applies to this flag column. An unknown option or a blank value
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Tax_Exempt_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A list criterion for Tax_Exempt_YN is built from the caller's strings. It makes it
            ' possible to pass several flag values, such as {"Y", "N"}, at once.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Tax_Exempt_YN"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Tax_Exempt_YN_IsNull()
        ' The null test on Tax_Exempt_YN takes no input and uses the "String" tag.
        m_DataQuery.AddCriteria("Tax_Exempt_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Exempt_YN", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    Public Sub SetWhere_Display_Note_YN_Equals(ByVal value As String)
        ' The flag is matched as text, exactly as given and untrimmed. Whitespace-only input adds
        ' no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' As with Tax_Exempt_YN, this flag column goes through the generic text operators, untrimmed,
    ''' with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Display_Note_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Display_Note_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.Startswith, True)

        End If
    End Sub

    Public Sub SetWhere_Display_Note_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub


    Public Sub SetWhere_Display_Note_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Worked example: SetWhere_Display_Note_YN("Y", "E") adds a plain equality with no fifth
    ''' argument and returns. SetWhere_Display_Note_YN("Y", "ENC") adds the same operator with True.
    ''' </summary>
    Public Sub SetWhere_Display_Note_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option rules as SetWhere_Address_TX. Nothing or empty selects the exact match,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


    Public Sub SetWhere_Display_Note_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            ' A list criterion for Display_Note_YN is built the same way as for every other column
            ' in this class.
            Dim CustomCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            CustomCriteria.colname = "Display_Note_YN"
            CustomCriteria.op = DataqueryOps.InQuery
            CustomCriteria.StaticInValues = values

        End If
    End Sub
    Public Sub SetWhere_Display_Note_YN_IsNull()
        ' The null test on Display_Note_YN is added with no guard.
        m_DataQuery.AddCriteria("Display_Note_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Display_Note_YN_IsNotNull()
        ' The non-null test on Display_Note_YN is added each time this is called, and it is the
        ' last criterion setter in the class.
        m_DataQuery.AddCriteria("Display_Note_YN", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


#End Region


End Class
