' Turns optional customer search inputs into filter criteria on the query object inherited from
' BaseQueryHelper, with one SetWhere_ method per column and match style. Simple filters go through
' m_DataQuery.AddCriteria. Compound filters take a criterion from Me.DataQuery.NewQueryCriteria
' and fill in its column, operator, value, parentheses or subquery in place; they never add it
' anywhere afterwards. Most methods first drop Nothing and blank or whitespace-only input, so a
' caller can pass every search field and only the filled ones narrow the search. All calls share
' that one query object, and nothing here clears it.
Imports GalriVik

Partial Public Class V_CustomerQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Filters customers by card. Cust_ID must appear among the Cust_ID values of a subquery on
    ''' dbo.Customer_Card, and that subquery's own filter is Card_TX containing the input. For
    ''' example, "4411" keeps each customer that has a card whose Card_TX has 4411 anywhere inside
    ''' it.
    ''' </summary>
    Public Sub SetWhere_CardNum_Contains(ByVal value As String)

        If value IsNot Nothing Then
            ' Whitespace-only input such as "   " is ignored, as are Nothing and "". Trim is used
            ' only for this test; the untrimmed value is what goes into the criterion.
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                Dim CrnExistsCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With CrnExistsCri
                    .colname = "Cust_ID"
                    ' InQuery is paired here with NamedSubQuery. In the IN_List methods further
                    ' down, it is paired with StaticInValues instead.
                    .op = DataqueryOps.InQuery
                    'This condition is required to exclude InstnameTX column on customer_card table with table name.
                    .NamedSubQuery = "Select Cust_ID from dbo.Customer_Card"

                    ' Built with New rather than NewQueryCriteria and placed in
                    ' NameSubQueryCriteria, so it filters Customer_Card rows inside the subquery,
                    ' not customer rows.
                    Dim nameCri As New DataQueryCriteria
                    nameCri.colname = "Card_TX"
                    nameCri.value = value
                    nameCri.op = DataqueryOps.Contains
                    .NameSubQueryCriteria.Add(nameCri)


                End With

            End If
        End If

    End Sub
    ''' <summary>
    ''' Uses the same subquery as SetWhere_CardNum_Contains, but Card_TX must equal the input
    ''' exactly, so "4411" no longer matches a card "44110000".
    ''' </summary>
    Public Sub SetWhere_CardNum_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                Dim CrnExistsCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With CrnExistsCri
                    .colname = "Cust_ID"
                    .op = DataqueryOps.InQuery
                    'This condition is required to exclude InstnameTX column on customer_card table with table name.
                    .NamedSubQuery = "Select Cust_ID from dbo.Customer_Card"

                    Dim nameCri As New DataQueryCriteria
                    nameCri.colname = "Card_TX"
                    nameCri.value = value
                    ' This operator is the only difference from the Contains version above.
                    nameCri.op = DataqueryOps._Equals
                    .NameSubQueryCriteria.Add(nameCri)


                End With

            End If
        End If

    End Sub

    ''' <summary>
    ''' Splits the input on single spaces. For each word it fills one parenthesised group of six
    ''' Contains criteria: first name, middle initial, last name, the two full-name expressions and
    ''' company name. "Ann Lee" gives two groups, twelve criteria in all. Within each group the
    ''' first five carry _Or and the closing one carries _And.
    ''' </summary>
    Public Sub SetWhere_FullNameANDCompany_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The value is not trimmed first, and Split keeps empty entries. So " Ann  Lee"
                ' yields four words, "", "Ann", "" and "Lee", and each still gets its own group of
                ' six criteria.
                Dim searchWords As Array = value.Split(New Char() {" "C})

                ' Each pass fills six fresh criteria, so the number of criteria is six times the
                ' number of split entries.
                For i As Integer = 0 To searchWords.Length - 1
                    Dim FirstNameCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    With FirstNameCriteria
                        .colname = "First_Name_TX"
                        .value = searchWords(i)
                        .op = DataqueryOps.Contains
                        ' StartParen here and EndParen on CompanyCriteria bracket this word's six
                        ' criteria. Moving either one would change how the _Or links group
                        ' together.
                        .StartParen = True
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    End With

                    Dim MiddleNameCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    With MiddleNameCriteria
                        .colname = "MI_TX"
                        .value = searchWords(i)
                        .op = DataqueryOps.Contains
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    End With

                    Dim LastNameCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    With LastNameCriteria
                        .colname = "Last_Name_TX"
                        .value = searchWords(i)
                        .op = DataqueryOps.Contains
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    End With
                    Dim FullNameCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    With FullNameCriteria
                        ' isnull turns a NULL part into '', and replace collapses the double space
                        ' that a blank middle initial leaves behind. For example, 'Ann', NULL,
                        ' 'Lee' gives 'Ann  Lee', then 'Ann Lee'.
                        .colname = "replace(isnull(First_Name_TX, '') + ' ' + isnull(mi_tx,'') + ' ' + isnull(last_name_tx, ''),'  ',' ')"
                        .value = searchWords(i)
                        .op = DataqueryOps.Contains
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    End With
                    Dim FullNameNoMiCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    With FullNameNoMiCriteria
                        ' Same idea without the middle initial. A row with an initial still gives
                        ' 'Ann Lee' here, though the expression above gives 'Ann B Lee'.
                        .colname = "replace(isnull(First_Name_TX, '') + ' ' + isnull(last_name_tx, ''),'  ',' ')"
                        .value = searchWords(i)
                        .op = DataqueryOps.Contains
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    End With
                    ' Company name is searched with the same word, so one search box covers both
                    ' people and businesses.
                    Dim CompanyCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    With CompanyCriteria
                        .colname = "Company_Name_TX"
                        .value = searchWords(i)
                        .op = DataqueryOps.Contains
                        .EndParen = True
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                    End With

                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Filters customers by group. Cust_ID must appear in a subquery on Cust_Group where
    ''' Ref_Cust_Group_ID equals the input and Activ_YN is 'Y'. The input is passed on as the raw
    ''' string, with no numeric check, unlike SetWhere_Cust_ID_Equals.
    ''' </summary>
    Public Sub SetWhere_CustGroupID_EqualsNoAll(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                Dim GroupExistsCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With GroupExistsCri
                    .colname = "Cust_ID"
                    .op = DataqueryOps.InQuery
                    'This condition is required to exclude InstnameTX column on Customer table with table name.
                    .NamedSubQuery = "Select Cust_ID from Cust_Group "
                    ' First of the two subquery criteria. It is built with New and added to
                    ' NameSubQueryCriteria, like the card filters above.
                    Dim nameCri As New DataQueryCriteria
                    nameCri.colname = "Ref_Cust_Group_ID"

                    nameCri.value = value
                    nameCri.op = DataqueryOps._Equals
                    .NameSubQueryCriteria.Add(nameCri)


                    ' Second subquery criterion, carrying _And. Only Cust_Group rows flagged
                    ' Activ_YN 'Y' count, so a customer linked to the group only by rows with
                    ' another flag is not returned.
                    Dim Activateresultcri As New DataQueryCriteria
                    Activateresultcri.colname = "Activ_YN"
                    Activateresultcri.value = "Y"
                    Activateresultcri.op = DataqueryOps._Equals
                    Activateresultcri.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                    .NameSubQueryCriteria.Add(Activateresultcri)

                End With

            End If
        End If

    End Sub
    ''' <summary>
    ''' Matches the input's digits against home, cell and fax phone in one parenthesised group. The
    ''' first two criteria carry _Or and the last carries _And. Because the column expressions strip
    ''' the same five characters in SQL that the input loses in .NET, differences in formatting on
    ''' either side do not block a match.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            ' The blank test runs before stripping. Input made only of stripped characters, such
            ' as "( )", passes it and goes on as an empty string.
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' ( ) - space and '.' are stripped from the input, as the SQL expressions strip
                ' them. "(555) 010-2030" becomes "5550102030", and so does "555.010.2030".
                value = value.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "").Replace(".", "")
                Dim Phone1Cri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With Phone1Cri
                    ' Five nested REPLACE calls remove '(', ')', '-', ' ' and '.' from Home_Phone.
                    ' The same expression is repeated for Cell_Phone and Fax_Phone, so all three
                    ' must be kept in step with the .NET Replace chain above.
                    .colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Home_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
                    .op = DataqueryOps.Contains
                    ' StartParen here and EndParen on Phone3Cri keep the three phone tests
                    ' together as one group.
                    .StartParen = True
                    .value = value
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                End With
                Dim Phone2Cri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With Phone2Cri
                    .colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Cell_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
                    .value = value
                    .op = DataqueryOps.Contains
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                End With
                Dim Phone3Cri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With Phone3Cri
                    .colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Fax_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
                    .op = DataqueryOps.Contains
                    .value = value
                    .EndParen = True
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                End With

            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds Cust_ID equality only for numeric input whose value is not zero. "42" adds Cust_ID = 42
    ''' as a Decimal, while "0" and "0.00" add nothing. "abc" is turned away by IsNumeric, so CDbl
    ''' never sees it and cannot throw.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' CDec supplies the value as a Decimal, matching the "Decimal" type name
                        ' passed with it.
                        m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                Else
                    'skip param as it is not a valid decimal value
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Unlike SetWhere_Cust_ID_Equals, zero is accepted here, so "0" gives Cust_ID &gt; 0. The
    ''' value is passed on as the original string, with no CDec conversion.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
                Else
                    'skip param as it is not a valid decimal value
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Builds a Cust_ID criterion from a fixed list instead of a subquery. values must not be
    ''' Nothing, because Count is read without a check. An empty list adds nothing, and the entries
    ''' are neither checked nor trimmed here.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))


        If values.Count > 0 Then
            'id passed so we should build the where cond
            Dim InCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With InCri
                .colname = "Cust_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With

        End If

    End Sub

    ''' <summary>
    ''' No guard: every call reaches AddCriteria, with String.Empty filling the value argument for
    ''' the IsNULL test.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()

        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)

    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Cust_ID_IsNull using IsNotNULL, and equally unconditional.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()

        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)

    End Sub

    ''' <summary>
    ''' Exact match on First_Name_TX with no trailing argument. SetWhere_First_Name_TX_EqualsNoCase
    ''' differs only in the extra True it passes to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the last AddCriteria
    ''' argument; only plain Equals leaves it off.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same guard and trailing True as Contains; only the operator changes. For example, "Jo" with
    ''' StartsWith matches names beginning with Jo.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_First_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_First_Name_TX_Equals, plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub


    'New function to add logic for All/starts with/ends with/ contains from winpos queries
    Public Sub SetWhere_First_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' QueryOption picks the match type: "C" means contains, "E" or "" means exact,
                ' "SW" means starts with, "EW" means ends with, and "ENC" means exact with the
                ' trailing True. Any other code adds nothing, because there is no Else branch. In
                ' Visual Basic a Nothing option compares equal to String.Empty, so it takes the
                ' "E" branch. For example, ("Jo", "SW") adds a StartsWith test on "Jo".
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same fixed-list criterion as SetWhere_Cust_ID_IN_List, on First_Name_TX. A Nothing list
    ''' fails on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_IN_List(ByVal values As List(Of String))


        If values.Count > 0 Then
            'id passed so we should build the where cond
            Dim InCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With InCri
                .colname = "First_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With

        End If

    End Sub

    ''' <summary>
    ''' Unconditional, like the Cust_ID null tests, but with the "String" type name.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_IsNull()

        m_DataQuery.AddCriteria("First_Name_TX", String.Empty, "String", DataqueryOps.IsNULL)

    End Sub

    Public Sub SetWhere_First_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("First_Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)

    End Sub

    ''' <summary>
    ''' The MI_TX methods repeat the First_Name_TX set one for one, with the same blank guards and
    ''' the same use of the trailing True.
    ''' </summary>
    Public Sub SetWhere_MI_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_MI_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_MI_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_MI_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_MI_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    'New function to add logic for All/starts with/ends with/ contains from winpos queries
    Public Sub SetWhere_MI_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same option codes and fall-through as SetWhere_First_Name_TX. An unknown code
                ' adds nothing, and Nothing behaves like "E".
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fixed-list criterion on MI_TX. values must be non-Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_MI_TX_IN_List(ByVal values As List(Of String))


        If values.Count > 0 Then
            'id passed so we should build the where cond
            Dim InCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With InCri
                .colname = "MI_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With

        End If

    End Sub

    ''' <summary>
    ''' Adds the null test on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_MI_TX_IsNull()

        m_DataQuery.AddCriteria("MI_TX", String.Empty, "String", DataqueryOps.IsNULL)

    End Sub

    Public Sub SetWhere_MI_TX_IsNotNull()

        m_DataQuery.AddCriteria("MI_TX", String.Empty, "String", DataqueryOps.IsNotNULL)

    End Sub

    ''' <summary>
    ''' The Last_Name_TX methods follow the same pattern as the first-name ones. Only Equals omits
    ''' the trailing True.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_Last_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Last_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Last_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Last_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    'New function to add logic for All/starts with/ends with/ contains from winpos queries
    Public Sub SetWhere_Last_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same dispatch as the other option-code methods. For example, ("son", "EW") adds
                ' an EndsWith test, so "Johnson" matches.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fixed-list criterion on Last_Name_TX, with the same Nothing and empty-list rules as the
    ''' other IN_List methods.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_IN_List(ByVal values As List(Of String))


        If values.Count > 0 Then
            'id passed so we should build the where cond
            Dim InCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With InCri
                .colname = "Last_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With

        End If

    End Sub

    Public Sub SetWhere_Last_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Last_Name_TX", String.Empty, "String", DataqueryOps.IsNULL)

    End Sub

    Public Sub SetWhere_Last_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Last_Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)

    End Sub


    ''' <summary>
    ''' The Company_Name_TX methods filter only the company column.
    ''' SetWhere_FullNameANDCompany_Contains also reaches this column, by splitting the input into
    ''' words.
    ''' </summary>
    Public Sub SetWhere_Company_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_Company_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Company_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Company_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Company_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    'New function to add logic for All/starts with/ends with/ contains from winpos queries
    Public Sub SetWhere_Company_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same option codes as the name methods. A blank value adds nothing, whatever the
                ' option.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fixed-list criterion on Company_Name_TX. values must be non-Nothing.
    ''' </summary>
    Public Sub SetWhere_Company_Name_TX_IN_List(ByVal values As List(Of String))


        If values.Count > 0 Then
            'id passed so we should build the where cond
            Dim InCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With InCri
                .colname = "Company_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With

        End If

    End Sub

    Public Sub SetWhere_Company_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Company_Name_TX", String.Empty, "String", DataqueryOps.IsNULL)

    End Sub

    Public Sub SetWhere_Company_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Company_Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)

    End Sub

    ''' <summary>
    ''' The SalesTax_FEIN_TX methods treat the value as plain text. No digit or format check is
    ''' made, so "12-345" and "12345" are different inputs here.
    ''' </summary>
    Public Sub SetWhere_SalesTax_FEIN_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_SalesTax_FEIN_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_SalesTax_FEIN_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_SalesTax_FEIN_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_SalesTax_FEIN_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'id passed so we should build the where cond
                m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    'New function to add logic for All/starts with/ends with/ contains from winpos queries
    Public Sub SetWhere_SalesTax_FEIN_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same option codes and fall-through as SetWhere_First_Name_TX.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fixed-list criterion on SalesTax_FEIN_TX. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_SalesTax_FEIN_TX_IN_List(ByVal values As List(Of String))


        If values.Count > 0 Then
            'id passed so we should build the where cond
            Dim InCri As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With InCri
                .colname = "SalesTax_FEIN_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With

        End If

    End Sub

    Public Sub SetWhere_SalesTax_FEIN_TX_IsNull()

        m_DataQuery.AddCriteria("SalesTax_FEIN_TX", String.Empty, "String", DataqueryOps.IsNULL)

    End Sub

    Public Sub SetWhere_SalesTax_FEIN_TX_IsNotNull()

        m_DataQuery.AddCriteria("SalesTax_FEIN_TX", String.Empty, "String", DataqueryOps.IsNotNULL)

    End Sub

    ''' <summary>
    ''' Adds DOB_DT equality only when IsDate accepts the input, and non-dates are dropped without
    ''' error. IsDate and CDate use the current culture's date rules, so "03/04/1990" can mean March
    ''' 4 or April 3 depending on that culture.
    ''' </summary>
    Public Sub SetWhere_DOB_DT_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                'date passed so we should build the where cond
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("DOB_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Two-argument form: it calls the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_DOB_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_DOB_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Every filter here depends on StartValue: a blank or non-date start adds nothing, even when
    ''' EndValue is a valid date. ("1/1/1980", "12/31/1989") gives a Between criterion on the two
    ''' dates. ("1/1/1980", "") or a non-date end gives equality on 1/1/1980 instead. TruncDateField
    ''' is copied to TruncDate in both cases.
    ''' </summary>
    Public Sub SetWhere_DOB_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                'range dates passed so we should build the where cond like this ((t.timestamp_tx>='" _
                '                            & startDate & "' and t.timestamp_tx <='" & enddate & "'))
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim dtCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    dtCrit.colname = "DOB_DT"
                    dtCrit.value = CDate(StartValue)
                    ' Endvalue holds the upper bound. Both bounds are parsed with CDate only after
                    ' IsDate has accepted them, so neither conversion can throw here.
                    dtCrit.Endvalue = CDate(EndValue)
                    dtCrit.op = DataqueryOps.Between
                    dtCrit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim dtCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    dtCrit.colname = "DOB_DT"
                    dtCrit.value = CDate(StartValue)
                    dtCrit.op = DataqueryOps._Equals
                    dtCrit.TruncDate = TruncDateField
                    dtCrit.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

End Class
