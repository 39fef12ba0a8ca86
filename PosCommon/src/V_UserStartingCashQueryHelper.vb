Imports GalriVik
''' <summary>
''' Each SetWhere method adds at most one criterion to m_DataQuery for one column of the view. The
''' column name and type string ("Decimal", "String" or "DateTime") passed with it must stay exactly
''' as written, because they are the only link between a method and its column. Text input that is
''' Nothing, empty or only spaces adds nothing, so a caller can pass every search field straight
''' from a form and only the filled-in ones take effect.
''' </summary>
Public Class V_UserStartingCashQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Adds an equality criterion on UserId. Nothing, blank, non-numeric and zero input all add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_UserId_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' IsNumeric runs first so that AndAlso skips CDbl on text such as "abc", which would
            ' throw InvalidCastException. Zero, written as "0", "0.00" or "-0", counts as an
            ' unfilled field, so this method cannot search for rows whose value is 0.
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                ' Decimal has a smaller range than Double. Text such as "1E30" passes IsNumeric
                ' and CDbl but makes CDec throw OverflowException.
                m_DataQuery.AddCriteria("UserId", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a greater-than criterion on UserId. Unlike the Equals filter, zero is accepted here, so
    ''' "0" gives a criterion for values above zero.
    ''' </summary>
    Public Sub SetWhere_UserId_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                ' The text goes into the criterion as entered rather than converted with CDec.
                ' Only the "Decimal" type string marks it as a number.
                m_DataQuery.AddCriteria("UserId", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_UserId_IsNull()
        m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Plain equality without the trailing True that the EqualsNoCase variant passes. Only the
    ''' blank check trims; the value itself is passed with any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Passes the same trailing True as the EqualsNoCase variant.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Passes the same trailing True as the EqualsNoCase variant. Per the option list
            ' above, the pattern is the value followed by %, and a typed * is not added for it.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Passes the same trailing True as the EqualsNoCase variant. Per the option list
            ' above, the pattern is % followed by the value.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from the Equals variant only by the trailing True, which gives the
            ' case-insensitive = described for ENC above.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the match type from a QueryOption code ("C", "E", "SW", "EW" or "ENC"). The first
    ''' branch that matches wins. Any other code adds no criterion, and so does a blank value
    ''' whatever the code.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The codes are compared exactly as written, with no trimming, so a code with
            ' surrounding spaces matches no branch.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                ' VB's = treats a Nothing string as equal to String.Empty, so a missing
                ' QueryOption also reaches this branch.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                ' Same call as SetWhere_Creat_BY_EqualsNoCase. Keep the two in step if either
                ' changes.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Adds equality on Creat_DT. Blank or unparsable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' IsDate guards CDate, which would throw on text it cannot read. Both read the text
            ' under the current culture, so the same string can give a different date on a machine
            ' with other regional settings.
            If (IsDate(value)) Then
                ' No TruncDate is set here, unlike SetWhere_Creat_DT_DateTrunc.
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    'No underscore in BETWEEN below so that it matches Query Panel in XML.  Since Web service is returning data table in XML, 
    'Or we can change the panel on the client to look for Between, but not have the front-end wizard create it.  It should be
    'created by the person editing the XML.
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True for TruncDateField.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Outcomes by input. A blank start adds nothing. A start and end that both parse give BETWEEN.
    ''' A start that parses with an end that is missing or unparsable gives equality on the start
    ''' alone. A start that does not parse adds nothing, even when the end parses.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'We only add a criterion if a user has entered something.
        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Only the start is tested for Nothing. A Nothing end is handled by IsDate below,
            ' which returns False for it.
            Return
        End If
        ' Start and end are passed in the order given. Nothing here swaps them or checks that
        ' start is not after end.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf (IsDate(StartValue)) Then
            'Only begin date entered
            With m_DataQuery.NewQueryCriteria()
                ' Reached when the end is missing or unparsable. This branch gives equality on the
                ' start date, not an open-ended range from it.
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Same criterion as the start-only branch of SetWhere_Creat_DT_Range called with
    ''' TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsDate(value)) Then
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
    ''' Strictly greater than the value. A Date parameter cannot be blank: passing Nothing gives the
    ''' default Date value, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub


    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same rules as SetWhere_Creat_BY_Equals, applied to Mod_BY.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same trailing True as the Mod_BY EqualsNoCase variant.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from the Mod_BY Equals variant only by the trailing True.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY. Unknown codes and blank values add nothing, and a
    ''' Nothing QueryOption counts as Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Creat_DT_Equals, applied to Change_Dt. Parsing follows the current
    ''' culture.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsDate(value)) Then
                m_DataQuery.AddCriteria("Change_Dt", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    'No underscore in BETWEEN below so that it matches Query Panel in XML.  Since Web service is returning data table in XML, 
    'Or we can change the panel on the client to look for Between, but not have the front-end wizard create it.  It should be
    'created by the person editing the XML.
    Public Sub SetWhere_Change_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True for TruncDateField.
        SetWhere_Change_Dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same outcomes as SetWhere_Creat_DT_Range. A blank start adds nothing, both dates give
    ''' BETWEEN, and a start-only date gives equality on the start.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'We only add a criterion if a user has entered something.
        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim())) Then
            Return
        End If
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Change_Dt"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf (IsDate(StartValue)) Then
            'Only begin date entered
            With m_DataQuery.NewQueryCriteria()
                ' Reached when the end is missing or unparsable, so this branch gives equality on
                ' the start date, not an open-ended range.
                .colname = "Change_Dt"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Always truncates, matching the start-only branch of the range method with TruncDateField
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsDate(value)) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Change_Dt"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Strictly greater than the value. Every call adds a criterion, because a Date is never blank.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Change_Dt", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub


    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_IsNull()
        m_DataQuery.AddCriteria("Change_Dt", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same rules as SetWhere_Creat_BY_Equals, applied to Activ_YN. The value is passed
            ' untrimmed.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The pattern variants on Activ_YN follow the same rules as those on Creat_BY.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from the Activ_YN Equals variant only by the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY, with the same handling of blank values and
    ''' unknown or Nothing codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals. Blank, non-numeric and zero input add nothing,
    ''' and values beyond the Decimal range throw in CDec.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Bill_Breakdown_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, unlike the Equals variant, and the text is passed as entered.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Bill_Breakdown_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_IsNull()
        m_DataQuery.AddCriteria("Bill_Breakdown_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals. A stored count of 0 cannot be found this way,
    ''' because "0" adds no criterion.
    ''' </summary>
    Public Sub SetWhere_One_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("One_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0", so this variant can filter for counts above zero.
    ''' </summary>
    Public Sub SetWhere_One_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("One_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_One_NR_IsNull()
        m_DataQuery.AddCriteria("One_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Two_NR.
    ''' </summary>
    Public Sub SetWhere_Two_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Two_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Two_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Two_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Two_NR_IsNull()
        m_DataQuery.AddCriteria("Two_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Five_Nr.
    ''' </summary>
    Public Sub SetWhere_Five_Nr_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Five_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Five_Nr_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Five_Nr", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Five_Nr_IsNull()
        m_DataQuery.AddCriteria("Five_Nr", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Ten_Nr.
    ''' </summary>
    Public Sub SetWhere_Ten_Nr_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Ten_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ten_Nr_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Ten_Nr", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ten_Nr_IsNull()
        m_DataQuery.AddCriteria("Ten_Nr", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Twenty_NR.
    ''' </summary>
    Public Sub SetWhere_Twenty_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Twenty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Twenty_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Twenty_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Twenty_NR_IsNull()
        m_DataQuery.AddCriteria("Twenty_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Fifty_NR.
    ''' </summary>
    Public Sub SetWhere_Fifty_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Fifty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Fifty_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Fifty_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Fifty_NR_IsNull()
        m_DataQuery.AddCriteria("Fifty_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Hundred_NR.
    ''' </summary>
    Public Sub SetWhere_Hundred_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Hundred_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Hundred_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Hundred_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Hundred_NR_IsNull()
        m_DataQuery.AddCriteria("Hundred_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals. Decimal input such as "2.5" is kept as
    ''' entered, so fractional amounts can be matched.
    ''' </summary>
    Public Sub SetWhere_Loose_Coins_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Loose_Coins_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and passes the text as entered, like the other GreaterThan variants.
    ''' </summary>
    Public Sub SetWhere_Loose_Coins_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Loose_Coins_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Loose_Coins_NR_IsNull()
        m_DataQuery.AddCriteria("Loose_Coins_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Rolled_Coins_NR.
    ''' </summary>
    Public Sub SetWhere_Rolled_Coins_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Rolled_Coins_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Rolled_Coins_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Rolled_Coins_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Rolled_Coins_NR_IsNull()
        m_DataQuery.AddCriteria("Rolled_Coins_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to Other_NR.
    ''' </summary>
    Public Sub SetWhere_Other_NR_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Other_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Other_NR_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Other_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Other_NR_IsNull()
        m_DataQuery.AddCriteria("Other_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Creat_BY_Equals, applied to Name_TX. Name_TX and Name are separate
    ''' columns with separate method sets.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same trailing True as the Name_TX EqualsNoCase variant.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from the Name_TX Equals variant only by the trailing True.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY, with the same handling of blank values and
    ''' unknown or Nothing codes.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same rules as SetWhere_Creat_BY_Equals, applied to Use_Default_Starting_Cash_YN.
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Use_Default_Starting_Cash_YN_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Use_Default_Starting_Cash_YN_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Use_Default_Starting_Cash_YN_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Use_Default_Starting_Cash_YN_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from the Equals variant only by the trailing True.
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY, with the same handling of blank values and
    ''' unknown or Nothing codes.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_IsNull()
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code
    Public Sub SetWhere_Name_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Filters the column named "Name", not Name_TX.
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Name_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Name_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Name_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from SetWhere_Name_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY, applied to the "Name" column.
    ''' </summary>
    Public Sub SetWhere_Name(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Name_IsNull()
        m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals, applied to UserNum, which is a separate column
    ''' from UserId.
    ''' </summary>
    Public Sub SetWhere_UserNum_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("UserNum", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and passes the text as entered.
    ''' </summary>
    Public Sub SetWhere_UserNum_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("UserNum", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_UserNum_IsNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals. A group number of 0 cannot be matched this
    ''' way.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("POS_Security_GP", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and passes the text as entered.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("POS_Security_GP", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_IsNull()
        m_DataQuery.AddCriteria("POS_Security_GP", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code
    Public Sub SetWhere_UserName_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same rules as SetWhere_Creat_BY_Equals, applied to UserName.
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_UserName_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_UserName_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_UserName_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from the UserName Equals variant only by the trailing True.
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY, with the same handling of blank values and
    ''' unknown or Nothing codes.
    ''' </summary>
    Public Sub SetWhere_UserName(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_UserName_IsNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    'QueryOption C = Contains - translates to LIKE %...%
    '            E = Equals - translates to =
    '            SW = StartsWith - translates to LIKE ...%
    '            EW = EndsWith  - translates to LIKE %...
    '            ENC = Equals No Case - translates to =, case insensitive
    'If user selects Equals but enters * wildcard, the QueryOption on the GUI will be changed to C by the GUI code
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same rules as SetWhere_Creat_BY_Equals, applied to Email_TX.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from the Email_TX Equals variant only by the trailing True.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY, with the same handling of blank values and
    ''' unknown or Nothing codes.
    ''' </summary>
    Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then       'Equals (default)
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then                                                '(* wildcard not included)
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then     'case insensitive ' = ' (* wildcard not included)
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same numeric rules as SetWhere_UserId_Equals. A Store_ID of 0 cannot be matched this way.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then    'prevent query error on empty number field
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and passes the text as entered.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        'We only add a criterion if a user has entered something.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and checks nothing, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub


End Class
