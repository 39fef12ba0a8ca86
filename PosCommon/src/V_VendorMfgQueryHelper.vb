Imports GalriVik

''' <summary>
''' Adds WHERE criteria for vendor and manufacturer records to the inherited query object. Each
''' SetWhere method adds zero or more criteria, and calling several stacks them on the same query.
''' Text setters skip Nothing, empty and whitespace-only input. The IsNull and IsNotNull setters
''' take no input and always add a criterion.
''' </summary>
Public Class V_VendorMfgQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Searches the home, cell and fax columns in one call, so a hit in any one of them returns the
    ''' row. Blank or whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Contains(ByVal value As String)
        ' The trimmed value is used only for the blank test. The Replace chain below also removes
        ' inner and outer spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Removes the formatting a user may type, so "(555) 123-4567" is searched as
            ' "5551234567". Parentheses, hyphens, spaces and dots are stripped from the input.
            value = value.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "").Replace(".", "")
            ' The three criteria are created in this order on purpose: the first opens the bracket
            ' and the last closes it. Reordering them, or adding a criterion between them, changes
            ' where the bracket falls.
            Dim qc_1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            ' Strips '(', ')', '-', ' ' and '.' from the stored value inside SQL, so a stored
            ' "555.123.4567" or "(555) 123-4567" is compared as "5551234567". The same expression
            ' is repeated for Cell_Phone and Fax_Phone below and must stay in step with it.
            qc_1.colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Home_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
            ' With the Contains operator each member is a substring test on the stripped column.
            ' Input "555123" is therefore found in a stored "(555) 123-4567", which REPLACE has
            ' reduced to "5551234567".
            qc_1.op = DataqueryOps.Contains
            ' Opens a bracket so the three phone tests form one term, (home OR cell OR fax).
            ' Without it, the ORs would sit unbracketed next to any other criteria on the same
            ' query.
            qc_1.StartParen = True
            ' Each of the three criteria receives the stripped value, not the caller's original
            ' text, so both sides of every comparison have lost the same five characters.
            qc_1.value = value
            ' QC_Or on the first two members links each one to the next test in the group.
            qc_1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            ' Second member of the bracket, on Cell_Phone. It has to be created after qc_1 and
            ' before qc_3 so that it falls between the opening and closing paren.
            Dim qc_2 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            ' Only the column name differs from the Home_Phone expression. A character added to or
            ' dropped from one chain has to change in all three for the columns to be compared on
            ' equal terms.
            qc_2.colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Cell_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
            qc_2.value = value
            ' This is the same Contains operator as the first member, so a partial number can hit
            ' on any of the three columns.
            qc_2.op = DataqueryOps.Contains
            ' Carries _Or like the first member, placing the Cell_Phone test in the same OR run as
            ' the Fax_Phone test after it.
            qc_2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            ' Third and last member, on Fax_Phone. Its condition is set to _And further down, not
            ' _Or as on the first two members.
            Dim qc_3 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc_3.colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Fax_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
            qc_3.op = DataqueryOps.Contains
            ' Input made only of punctuation, such as "()-", passes the blank guard because it
            ' trims to "()-". The Replace chain then reduces it to "", and all three criteria are
            ' still created with that empty value.
            qc_3.value = value
            ' Closes the bracket opened on the Home_Phone criterion. Removing either StartParen or
            ' EndParen leaves the expression unbalanced.
            qc_3.EndParen = True
            ' QC_NONE on the last member, because no further phone test follows inside the group.
            qc_3.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If
    End Sub

    ''' <summary>
    ''' Exact match on the numeric Vendor_ID. Nothing is added for blank input, for text IsNumeric
    ''' rejects, or for a value equal to zero ("0", "0.00"), so this method cannot search for a zero
    ''' id.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' AndAlso stops at the Nothing test, so Trim never runs on Nothing. Input of " " trims to
        ' "" and also stops here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' CDbl is used only for the zero test. The value actually sent is converted with CDec,
            ' so "42" becomes 42D.
            If IsNumeric(value) AndAlso CDbl(value) <> 0.0R Then
                ' "17.5" passes IsNumeric, CDbl gives 17.5, which is not zero, and CDec sends
                ' 17.5D. "-7" is sent as -7D because only zero is excluded, and "abc" fails
                ' IsNumeric and adds nothing.
                m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here and the original string is passed, not a
    ''' converted Decimal. "0" therefore adds Vendor_ID &gt; 0, and any surrounding spaces stay in
    ''' the value.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        ' A Nothing value stops at the first test before Trim runs, and whitespace-only text stops
        ' at the second.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No zero test follows IsNumeric, so "0", "-3" and "2.5" each add a criterion, while
            ' "abc" adds none.
            If IsNumeric(value) Then
                ' The caller's String is passed with the "Decimal" type name, leaving any
                ' conversion to AddCriteria. The Equals variant converts with CDec before the
                ' call.
                m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count on a null list throws NullReferenceException. An
    ''' empty list adds no criterion at all.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' Only the count is checked. A list holding one empty string has Count 1 and still
        ' produces an IN criterion with that single entry.
        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria and is filled in through the returned
            ' object. Unlike the single-value setters, this method makes no AddCriteria call.
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Vendor_ID"
            ' No value property is set on this criterion. The list assigned on the next line is
            ' its only operand.
            qc.op = DataqueryOps.InQuery
            ' Entries go in as strings even though Vendor_ID is declared "Decimal" elsewhere.
            ' Nothing here runs IsNumeric on them.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds a criterion. The value setters above skip blank input
    ''' instead.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        ' The IsNull test takes no operand, so String.Empty fills the value slot. "Decimal" stays
        ' as the type name the other Vendor_ID setters use.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        ' Also adds a criterion on every call. Calling IsNull and IsNotNull on the same query adds
        ' both criteria.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Whitespace-only input is skipped. Non-blank input is passed untrimmed, so leading and
    ''' trailing spaces become part of the value compared.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        ' The trimmed copy is only tested, never kept. " Acme " passes and is sent with its
        ' spaces, so it equals only a stored value that carries the same spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the four-argument form. SetWhere_Vendor_Name_TX_EqualsNoCase makes the same
            ' call with True as a fifth argument.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is passed for Contains, StartsWith, EndsWith and EqualsNoCase, but never
    ''' for plain Equals.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' With Contains, a fragment such as "cme" can select "Acme Supply". The fragment is
            ' passed exactly as typed, spaces included.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith anchors the fragment at the front, so "Ac" fits "Acme Supply" while "cme"
            ' does not.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith anchors the fragment at the back, so "Supply" fits "Acme Supply" while
            ' "Acme" does not.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Builds the same criterion as Vendor_Name_TX_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Sends the same column, value, type and _Equals operator as the plain Equals setter.
            ' The trailing True is the only difference.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the match type from QueryOption. "C" gives contains, "E" or an empty string gives
    ''' exact, "SW" gives starts with, "EW" gives ends with, and "ENC" gives exact with the trailing
    ''' True as in EqualsNoCase. Any other code adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank test runs before any option is read, so blank input adds nothing whatever
        ' QueryOption holds.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Options are compared with VB's string =, so whether a lowercase "c" is accepted
            ' depends on the Option Compare setting. Under Binary comparison it matches no branch
            ' and nothing is added.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            Else
                ' VB's = treats a Nothing string as equal to String.Empty, so a Nothing
                ' QueryOption also takes this exact-match branch.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' "E", "" and Nothing all arrive here and get the four-argument Equals call,
                    ' without the trailing True.
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
                Else
                    ' The tests run in a fixed order: C, then E or empty, then SW, EW and ENC.
                    ' Because the codes are distinct strings, an option can satisfy at most one of
                    ' them.
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            ' "EW" gives EndsWith with True, the same call
                            ' SetWhere_Vendor_Name_TX_EndsWith makes.
                            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            ' Only "ENC" reaches this call, because an empty option has already
                            ' matched the "E" branch above.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' For an option such as "X", this test fails like every test
                                ' before it, and the method returns having added nothing.
                                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Count throws for a Nothing list, and an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        ' Only the count is read, so a list holding the same name twice still yields one criterion
        ' carrying both entries.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Vendor_Name_TX"
            qc.op = DataqueryOps.InQuery
            ' The list is assigned as received. No entry is trimmed or checked for blank, unlike
            ' the single-value setters.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds a criterion, even though the text setters skip blank input.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        ' No operand is needed, so String.Empty fills the value slot. The blank-input skip of the
        ' text setters does not apply here.
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the opposite test, also on every call and with no input to check.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Any non-blank text is compared as given. The value is not limited to any set of flag
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_Equals(ByVal value As String)
        ' Untrimmed text such as "Y " passes the guard and is compared with its trailing space, so
        ' it differs from a stored "Y".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Four-argument Equals call. SetWhere_Vendor_YN_EqualsNoCase makes the same call with
            ' a trailing True.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Vendor_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on a flag column means input "Y" selects any stored value with a "Y"
            ' anywhere in it, not only the value "Y" itself.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True. Given "Y", it selects stored values whose text begins with
            ' that letter.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with the trailing True, the form option code "ENC" also produces in
            ' SetWhere_Vendor_YN.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "C", "E" or empty, "SW", "EW" and "ENC" select the match. A Nothing option behaves as empty,
    ''' and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before QueryOption is looked at, so the option alone never adds a
        ' criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first and gets Contains, so a "C" option never reaches the equality
            ' branches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
            Else
                ' A Nothing or empty QueryOption lands here because VB's = treats Nothing as
                ' String.Empty.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' An empty or Nothing option ends here with plain Equals, without the trailing
                    ' True.
                    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            ' Options are not trimmed, so " ENC" with a leading space fails this
                            ' test and the method adds nothing.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Vendor_YN_IN_List(ByVal values As List(Of String))
        ' An empty list returns without a criterion. The entries are passed as strings and are not
        ' limited to flag letters.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Vendor_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Vendor_YN_IsNull()
        ' Takes no argument, so there is nothing to validate, and one IsNull criterion is added
        ' per call.
        m_DataQuery.AddCriteria("Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Flag column compared as free text, so the value is not restricted.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_Equals(ByVal value As String)
        ' The guard tests a trimmed copy but passes the original, so "N" and " N" are sent as two
        ' different values.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mfg_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with the trailing True, the same argument pattern every Contains setter in
            ' this class uses.
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Prefix match with True. Input "N" selects values beginning with "N".
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same call as plain Equals on Mfg_YN, plus the trailing True.
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes work as for Vendor_YN. An unrecognised code silently adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN(ByVal value As String, ByVal QueryOption As String)
        ' Follows the same structure as SetWhere_Vendor_YN: a blank value returns at once, then
        ' each code is tried in turn.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                ' "C" gives Contains on Mfg_YN, sent with the trailing True.
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' Only "ENC" reaches this equality-with-True call. Any other
                                ' unmatched code falls through with no criterion.
                                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Mfg_YN_IN_List(ByVal values As List(Of String))
        ' Count is read directly, so the list argument has to be a real list. An empty one adds
        ' nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Mfg_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_YN_IsNull()
        ' No input and no guard, so this adds one IsNull criterion on Mfg_YN per call.
        m_DataQuery.AddCriteria("Mfg_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_YN_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the notes text, so the whole note must equal the input.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equals on a whole note: a stored note "Call back" is not selected by "Call", because
            ' only the full text matches.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on notes: "back" selects the note "Call back" by a word inside it.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith on notes. "Call" selects "Call back", but "back" does not.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith on notes. "back" selects "Call back", but "Call" does not.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with the trailing True. The whole note still has to match, just as with
            ' plain Equals.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch as for Vendor_Name_TX. "C" is the usual choice for notes, since "E" needs
    ''' the full text.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" selects Contains, passing the fragment untrimmed with the trailing True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Empty, Nothing or "E" options give the four-argument Equals call on
                    ' Notes_TX.
                    m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True. Other codes, including lowercase
                                ' ones under Binary comparison, add nothing.
                                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
        ' Each list entry has to equal a whole note to match, since IN compares complete values.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Notes_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_IsNull()
        ' Passes String.Empty with IsNull, because a null test needs no operand.
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Creat_BY, with input passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' The Nothing test guards the Trim call. Whitespace-only input trims to "" and stops here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A fragment of a Creat_BY value, for example "USER" within "USER1", is sent untrimmed
            ' with Contains and True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Prefix match: "US" fits "USER1".
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suffix match: "R1" fits "USER1".
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same as plain Equals on Creat_BY, with the trailing True added.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption. Only the listed codes add a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' The blank guard comes first, so an empty value adds nothing even when QueryOption is
        ' valid.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' "E", "" and Nothing reach this four-argument Equals call.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' The final branch. Only "ENC" adds a criterion here, and any
                                ' other leftover code adds none.
                                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query as it was. A non-empty one is passed as received, with no
        ' per-entry check.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Adds an IsNull test on Creat_BY with no input.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        ' Adds an IsNotNull test on Creat_BY with no input.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IsDate and CDate follow the current culture, so the same text can parse to a different date
    ''' under other regional settings. Text that does not parse adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' A Nothing value short-circuits before Trim. Blank text is skipped before IsDate is ever
        ' called.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No TruncDate is set here, unlike SetWhere_Creat_DT_DateTrunc, which requests
            ' date-only comparison.
            If IsDate(value) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always asks for the column to be truncated to its date part.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passes True, so callers of this overload get TruncDate set on the criterion. The
        ' three-argument overload with False leaves the time part in play.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue is required. If both values parse, a Between criterion is added. If only
    ''' StartValue parses (EndValue blank, Nothing or unparseable), the search falls back to Equals
    ''' on the start date. A blank StartValue adds nothing even when EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue goes through this Nothing and blank guard. EndValue is never trimmed or
        ' tested for blank, and IsDate alone judges it.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so a Nothing EndValue falls to the single-date branch
            ' without an exception.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The Between criterion is built field by field on the object NewQueryCriteria
                ' returns. Nothing afterwards passes it to AddCriteria.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT" 'ColumnName
                ' CDate parses StartValue again after IsDate accepted it, so the same culture
                ' rules decide both the test and the stored value.
                qc.value = CDate(StartValue)  'Value
                ' Both ends are taken as given. Nothing here checks that the start is before the
                ' end or swaps them.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between 'Criteria Type
                ' The TruncDate flag comes from the caller. Unlike the single-date branch below,
                ' this branch sets no DataType on the criterion.
                qc.TruncDate = TruncDateField 'Trunc the Date Field for only the date without the time part
            ElseIf IsDate(StartValue) Then
                ' Fallback case: StartValue parses but EndValue is Nothing, blank or unparseable
                ' text such as "abc". The first test fails, and this branch builds an Equals on
                ' the start date instead of a range.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT" 'ColumnName
                qc.value = CDate(StartValue)  'Value
                qc.op = DataqueryOps._Equals 'Criteria Type
                qc.TruncDate = TruncDateField 'Trunc the Date Field for only the date without the time part
                ' DataType is assigned explicitly here, using the same "DateTime" type name the
                ' AddCriteria calls pass as their third argument.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the single-date branch of SetWhere_Creat_DT_Range, but TruncDate is always True
    ''' whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' A blank or Nothing value is skipped here, and IsDate below drops text that does not
        ' parse.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT" 'ColumnName
                qc.value = CDate(value)  'Value
                qc.op = DataqueryOps._Equals 'Criteria Type
                ' Hard-coded True, whereas the Range overloads take this flag from their caller.
                qc.TruncDate = True 'Trunc the Date Field for only the date without the time part
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no blank check. Passing Nothing yields
    ''' Date.MinValue, and a criterion is still added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' A Date arrives rather than text, so nothing is parsed and culture plays no part. The
        ' value goes to AddCriteria as is.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as GreaterThan: no validation, and a criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Mirrors GreaterThan. Calling both on one query adds a lower and an upper bound as two
        ' separate criteria, whereas Range builds a single Between.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds a criterion. It needs no date parsing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' No date is parsed. String.Empty fills the value slot because the null test has no
        ' operand.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Adds IsNotNull on Creat_DT every time it is called.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Mod_BY. Whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Passes the value untrimmed. " USER1" and "USER1" are different inputs to this
        ' comparison.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Mod_BY. The fragment is passed as typed.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Mod_BY.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True. The plain Mod_BY Equals setter omits this argument.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "E" and empty give plain Equals, while "ENC" gives Equals with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Blank input returns before any option is read.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals without True, reached by "E", "" and Nothing.
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' Only "ENC" is left to match at this depth. An unrecognised
                                ' option adds no criterion and raises no error.
                                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' Count is read with no Nothing check first. Zero entries means no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        ' No operand, and one IsNull criterion per call.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Culture-dependent parse with no truncation, the same as SetWhere_Creat_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate screens the text before CDate converts it, so text that does not parse never
        ' reaches CDate and simply adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, like the Creat_DT overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with TruncDateField True. Passing False needs the three-argument overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs StartValue. Both values parseable gives Between. Only the start parseable gives Equals
    ''' on the start. A blank start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' EndValue is not part of this guard. Only StartValue being blank or Nothing stops the
        ' method.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A Nothing or unparseable EndValue is not an error and only changes which branch
            ' runs.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both values parsed, so a Between criterion is built. Its value and Endvalue are
                ' the two converted dates, in the order the caller gave them.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT" 'ColumnName
                qc.value = CDate(StartValue)  'Value
                ' The end bound is used as supplied, and its order relative to the start is not
                ' checked.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between 'Criteria Type
                ' TruncDate is taken from the parameter, and no DataType is set in this branch.
                qc.TruncDate = TruncDateField 'Trunc the Date Field for only the date without the time part
            ElseIf IsDate(StartValue) Then
                ' Reached when StartValue parses and EndValue does not. The range collapses to an
                ' Equals on the start date.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT" 'ColumnName
                qc.value = CDate(StartValue)  'Value
                qc.op = DataqueryOps._Equals 'Criteria Type
                qc.TruncDate = TruncDateField 'Trunc the Date Field for only the date without the time part
                ' Sets DataType "DateTime" explicitly, as the single-date branches elsewhere in
                ' this class also do.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces date-only matching on Mod_DT whatever time of day the input carries.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' The same blank guard as the other text inputs. Unparseable text then fails IsDate and
        ' adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT" 'ColumnName
                qc.value = CDate(value)  'Value
                qc.op = DataqueryOps._Equals 'Criteria Type
                ' Always True, so date-only matching is requested whatever the input's time part
                ' holds.
                qc.TruncDate = True 'Trunc the Date Field for only the date without the time part
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' No blank check is possible on a Date argument, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' A default Date passed here is Date.MinValue, and it is still sent as the bound.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' The upper-bound counterpart. It takes a Date, so it has no blank check and always adds a
        ' criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Takes no input, so an IsNull criterion is added unconditionally.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Flag compared as text, so any non-blank value is accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' The trimmed copy is only for the blank test. The original, with any spaces, is what gets
        ' compared.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on the flag: "Y" selects any value holding a "Y".
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True on Activ_YN.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Plain Equals plus the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch. Nothing is treated as an empty option, which means exact match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value stops here, before option dispatch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' The exact-match branch, reached by "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True. Any other code reaching this
                                ' point adds nothing.
                                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. A non-empty one becomes a single InQuery criterion on
        ' Activ_YN.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        ' Always adds IsNull on Activ_YN.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on CreateName. Leading and trailing spaces in the input are kept.
    ''' </summary>
    Public Sub SetWhere_CreateName_Equals(ByVal value As String)
        ' A Nothing value stops at the first test. Text made only of spaces stops at the Trim
        ' test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_CreateName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True. A part of a name selects every CreateName that holds it.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_CreateName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on CreateName.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_CreateName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_CreateName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with the trailing True on CreateName.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Unknown QueryOption values add no criterion and raise no error.
    ''' </summary>
    Public Sub SetWhere_CreateName(ByVal value As String, ByVal QueryOption As String)
        ' Dispatch starts only for non-blank values. A blank value with any option adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' The four-argument Equals call, without True.
                    m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' Last possible match. "ENC" gives equality with True.
                                m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_CreateName_IN_List(ByVal values As List(Of String))
        ' Count only. Duplicate entries are kept as given.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "CreateName"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_CreateName_IsNull()
        ' Always adds IsNull with String.Empty as the value.
        m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_CreateName_IsNotNull()
        m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on ModName.
    ''' </summary>
    Public Sub SetWhere_ModName_Equals(ByVal value As String)
        ' Untrimmed exact comparison on ModName.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_ModName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on ModName.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_ModName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ModName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True on ModName.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ModName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The EqualsNoCase form: same as Equals, with True added.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same option codes as the other text columns apply here.
    ''' </summary>
    Public Sub SetWhere_ModName(ByVal value As String, ByVal QueryOption As String)
        ' Blank value check first, then the fixed order of codes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' "E", "" and Nothing land on this plain Equals.
                    m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' Only "ENC" triggers this call. An unmatched code leaves the
                                ' query unchanged.
                                m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_ModName_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query unchanged. A non-empty one is assigned as received.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "ModName"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_ModName_IsNull()
        ' No input to check, and one IsNull criterion per call.
        m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ModName_IsNotNull()
        m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The whole address must equal the input, and spaces inside it count.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' Only blank or Nothing input is dropped. Everything else is compared exactly as typed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A street fragment such as "Main" selects any address containing it. The fragment is
            ' not trimmed.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True. A house number such as "12" selects addresses beginning with
            ' it.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True on Address_TX.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "C" finds a street fragment anywhere in Address_TX. "SW" and "EW" anchor the fragment to
    ''' either end.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the option is read.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals, for "E", empty or Nothing options.
                    m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True, and nothing else matches this
                                ' final test.
                                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))
        ' Each entry has to equal a full stored address to match.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Address_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Address_TX_IsNull()
        ' IsNull on Address_TX with no operand.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact city match, with the value passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        ' A city with a trailing space, such as "Springfield ", is sent with that space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True. "field" selects "Springfield".
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True. "Spring" selects "Springfield".
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with the trailing True on City_TX.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on City_TX. An empty option means exact match.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
        ' Blank or Nothing value adds nothing, whatever the option.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Four-argument Equals for "E", "" and Nothing.
                    m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" reaches this call. Other leftovers add nothing.
                                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))
        ' Count > 0 is the only check. The entries go in unchanged.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "City_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_City_TX_IsNull()
        ' IsNull on City_TX, added on every call.
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        ' Untrimmed exact comparison. A stored two-letter code needs input of exactly those two
        ' letters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on State_TX.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on State_TX.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The Equals call with True added.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on State_TX, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)
        ' Non-blank value required before any code is tested.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' The "E", empty or Nothing path to plain Equals.
                    m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True.
                                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped, and a non-empty one becomes an IN test on State_TX.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "State_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_State_TX_IsNull()
        ' IsNull on State_TX with String.Empty as the value.
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zip is compared as text, so leading zeros in the input are kept.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        ' Input "02134" is sent as that exact string. Whitespace-only input is dropped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True. "213" selects "02134".
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True. "021" selects "02134" and any other code beginning "021".
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True. "34" selects "02134".
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "SW" suits prefix searches on Zip_TX, since the column is matched as text, not as a number.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard comes first, so an empty zip with "SW" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Exact match for "E", "" or Nothing, without True.
                    m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True. Unknown codes add nothing.
                                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))
        ' Entries are passed as strings, so "02134" in the list keeps its leading zero.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Zip_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Zip_TX_IsNull()
        ' IsNull on Zip_TX, with no input.
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        ' Exact, untrimmed comparison on Country_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Country_TX.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same as Equals on Country_TX, plus True.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Country_TX. Nothing and empty both mean exact.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)
        ' Blank value returns before the option is examined.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals reached by "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" yields equality with True.
                                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds no IN criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Country_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Country_TX_IsNull()
        ' IsNull on Country_TX.
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Compared as text. There is no numeric conversion, even though the name ends in _CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Equals(ByVal value As String)
        ' The column is passed with type "String", so "007" and "7" are different values here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Address_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Ref_Address_CD.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Ref_Address_CD.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with the trailing True.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD(ByVal value As String, ByVal QueryOption As String)
        ' The guard is on value only. A Nothing QueryOption still reaches dispatch and is treated
        ' as empty.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' Only "ENC" adds a criterion at this depth.
                                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Ref_Address_CD_IN_List(ByVal values As List(Of String))
        ' The entries are not converted to numbers.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Address_CD"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Address_CD_IsNull()
        ' IsNull on Ref_Address_CD.
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Address_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact raw-text match, so stored formatting must match the input character for character.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
        ' Input "555-1234" does not equal a stored "5551234", since no characters are removed on
        ' either side.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Matches the raw Home_Phone text. Unlike SetWhere_Phone_TX_Contains, no punctuation is
    ''' removed on either side, so "5551234567" does not find a stored "(555) 123-4567".
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on the raw text, so the input has to match the stored punctuation as well
            ' as the digits.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on raw Home_Phone. "(555)" selects numbers stored with that
            ' prefix.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True. "4567" selects raw values ending with those digits.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on raw Home_Phone text, with no punctuation stripping in any branch.
    ''' </summary>
    Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)
        ' Blank value returns first. No Replace chain is applied in any branch below.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Exact raw-text Equals for "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True on the raw text.
                                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Home_Phone_IN_List(ByVal values As List(Of String))
        ' Each entry has to equal the stored text, formatting included.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Home_Phone"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Home_Phone_IsNull()
        ' IsNull on Home_Phone.
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Home_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Extension compared as text, so "012" and "12" are different values.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Equals(ByVal value As String)
        ' The guard drops blank input. The untrimmed value is compared as text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True. "2" selects any extension holding that digit.
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Home_Extension_TX.
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Home_Extension_TX.
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX(ByVal value As String, ByVal QueryOption As String)
        ' Dispatch only for a non-blank value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True. Other codes add nothing.
                                m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_TX_IN_List(ByVal values As List(Of String))
        ' The entries are strings. An entry "12" does not equal a stored "012".
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Home_Extension_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_TX_IsNull()
        ' IsNull on Home_Extension_TX.
        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Home_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact raw-text match on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
        ' Exact raw comparison on Cell_Phone, so formatting has to match.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Raw text match on Cell_Phone. Use SetWhere_Phone_TX_Contains to ignore formatting and to
    ''' search all three phone columns together.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on the unformatted input, with no stripping of parentheses,
            ' hyphens or dots.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on raw Cell_Phone.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on raw Cell_Phone.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on raw Cell_Phone text.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing under any option.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain raw-text Equals for "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True.
                                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As List(Of String))
        ' The list is passed with no formatting removed from the entries.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Cell_Phone"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_IsNull()
        ' IsNull on Cell_Phone.
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cell_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Extension compared as text, with no numeric conversion.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Equals(ByVal value As String)
        ' Untrimmed text comparison on Cell_Extension_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Cell_Extension_TX.
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True on Cell_Extension_TX.
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Cell_Extension_TX.
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX(ByVal value As String, ByVal QueryOption As String)
        ' The option is read only after a non-blank value is confirmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True, and unmatched codes add nothing.
                                m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_TX_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Cell_Extension_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_TX_IsNull()
        ' IsNull on Cell_Extension_TX.
        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cell_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact raw-text match on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)
        ' A raw exact match. "555.1234" and "555-1234" count as different values.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Raw text match on Fax_Phone. Formatting characters in the input must match the stored format
    ''' exactly.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on raw Fax_Phone.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on raw Fax_Phone.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True on raw Fax_Phone.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on raw Fax_Phone text.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone(ByVal value As String, ByVal QueryOption As String)
        ' Blank value check before dispatch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True.
                                m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Fax_Phone_IN_List(ByVal values As List(Of String))
        ' Entries have to match the stored formatting exactly.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Fax_Phone"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Fax_Phone_IsNull()
        ' IsNull on Fax_Phone.
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Fax_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Fax extension compared as text.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Equals(ByVal value As String)
        ' Untrimmed text comparison on Fax_Extension_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Fax_Extension_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Fax_Extension_TX.
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Fax_Extension_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Fax_Extension_TX.
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Fax_Extension_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Fax_Extension_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Fax_Extension_TX.
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the method before QueryOption is looked at.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True.
                                m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Fax_Extension_TX_IN_List(ByVal values As List(Of String))
        ' Count > 0 gate, with entries passed as received.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Fax_Extension_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Fax_Extension_TX_IsNull()
        ' IsNull on Fax_Extension_TX.
        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Fax_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Email_TX with no trimming, so a trailing space in the input defeats the
    ''' match.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True. A fragment taken from the part after "@" selects every address
            ' on that domain.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True. The mailbox part before "@" can be matched on its own.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with True. A domain ending such as ".org" selects all matching addresses.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Email_TX.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "EW" matches on the end of Email_TX. The other codes behave as for the remaining text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
        ' Blank value returns before dispatch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True. Other codes add nothing.
                                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Email_TX_IN_List(ByVal values As List(Of String))
        ' Each entry has to equal a full stored value.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Email_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Email_TX_IsNull()
        ' IsNull on Email_TX.
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Email_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Web_TX, so the whole stored value must equal the input.
    ''' </summary>
    Public Sub SetWhere_Web_TX_Equals(ByVal value As String)
        ' Exact, untrimmed comparison on Web_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Web_TX.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Web_TX.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Web_TX.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "C" finds a fragment anywhere in Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing under any code.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True.
                                m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Web_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Web_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_TX_IsNull()
        ' IsNull on Web_TX.
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Numeric code column. Blank, non-numeric or zero input adds nothing, and the value is sent as
    ''' a Decimal via CDec.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
        ' The Nothing test guards Trim. Whitespace-only input stops here before any numeric check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "3" passes both tests. "0" passes IsNumeric but CDbl gives 0.0, so it is rejected
            ' and no criterion is added.
            If IsNumeric(value) AndAlso CDbl(value) <> 0.0R Then
                ' CDec converts the accepted text, so "3" is sent as 3D with the "Decimal" type.
                m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero is allowed here and the string is passed unconverted, so "0" adds Mfg_Type_CD &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only IsNumeric gates this call, so "0" is accepted as a lower bound.
            If IsNumeric(value) Then
                ' The string itself is passed, not a CDec result.
                m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list adds nothing. Entries are not validated as
    ''' numbers.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Mfg_Type_CD"
            qc.op = DataqueryOps.InQuery
            ' Entries stay strings. An entry "abc" is passed as it is.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds a criterion, with the "Decimal" type kept for the column.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IsNull()
        ' Takes no input, so one IsNull criterion is added per call.
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Name_TX, which is a separate column from Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Untrimmed exact comparison on Name_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Name_TX.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Name_TX.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Name_TX.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Dispatch runs only for a non-blank value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True, and any other code adds nothing.
                                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped, and a non-empty one is assigned as received.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        ' IsNull on Name_TX.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Default_Terms_ID. A zero value is treated like blank input and adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_ID_Equals(ByVal value As String)
        ' The blank guard runs before the numeric checks, so " " never reaches IsNumeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "5" passes. "0" and "0.0" both convert to 0.0 and are dropped. "x" fails IsNumeric.
            If IsNumeric(value) AndAlso CDbl(value) <> 0.0R Then
                ' The accepted text is converted with CDec, so "5" is sent as 5D.
                m_DataQuery.AddCriteria("Default_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and passes the raw string, so spacing in the input is kept.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No zero exclusion, so "0" adds Default_Terms_ID greater than zero.
            If IsNumeric(value) Then
                ' The raw string is passed with the "Decimal" type.
                m_DataQuery.AddCriteria("Default_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list must be non-null. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_ID_IN_List(ByVal values As List(Of String))
        ' Only the count is checked. The entries are not run through IsNumeric.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Default_Terms_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Default_Terms_ID_IsNull()
        ' IsNull on Default_Terms_ID, with the "Decimal" type.
        m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Default_Terms_ID_IsNotNull()
        m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Address_ID. Blank, non-numeric and zero input are all ignored.
    ''' </summary>
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
        ' A Nothing value short-circuits before Trim.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "12" passes and adds a criterion. "0" and "abc" both add nothing.
            If IsNumeric(value) AndAlso CDbl(value) <> 0.0R Then
                ' CDec sends the accepted text as a Decimal, for example "12" as 12D.
                m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero is a valid lower bound here, unlike in the Equals variant.
    ''' </summary>
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsNumeric alone gates this call.
            If IsNumeric(value) Then
                ' Passes the original string with the "Decimal" type name.
                m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Count throws for a Nothing list. Entries are passed as strings.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. Entries are not checked for being numeric.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Address_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Address_ID_IsNull()
        ' IsNull on Address_ID, added on every call.
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Vendor_Account_TX, handled as text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Account_TX_Equals(ByVal value As String)
        ' Untrimmed exact comparison on Vendor_Account_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Vendor_Account_TX.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True. A leading account prefix selects all accounts that share it.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Vendor_Account_TX.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Vendor_Account_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Account_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the method before dispatch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True.
                                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Vendor_Account_TX_IN_List(ByVal values As List(Of String))
        ' Count > 0 is the only gate.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Vendor_Account_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Vendor_Account_TX_IsNull()
        ' IsNull on Vendor_Account_TX.
        m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Despite the _ID suffix, this column is handled as text. There is no IsNumeric check, zero is
    ''' not excluded, and partial matches are offered.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' Passed with type "String". Input "0" is compared as text and does add a criterion here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Accounting_Link_ID.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Accounting_Link_ID.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Accounting_Link_ID.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on the text column Accounting_Link_ID. A partial match is possible here,
    ''' which the numeric id columns do not offer.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        ' The guard is on value alone. QueryOption is read only afterwards.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True, and other codes add nothing.
                                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As List(Of String))
        ' Entries go in as strings, with no IsNumeric check.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Accounting_Link_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        ' IsNull on Accounting_Link_ID, with the "String" type.
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Parses with the current culture. Unparseable text is ignored, not reported.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' CDate runs only after IsDate has accepted the text, so the conversion always gets
            ' parseable input.
            If IsDate(value) Then m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Uses TruncDateField = True by default.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with True, so the criterion carries TruncDate set.
        SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the other range setters. StartValue is mandatory, EndValue is optional, and
    ''' when EndValue is missing or unparseable the range becomes an Equals on the start.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing and blank. EndValue is checked by IsDate alone.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate rejects Nothing, so EndValue may be Nothing here.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both dates parsed, so a Between criterion is configured on the object
                ' NewQueryCriteria returns.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Last_Sync_DT" 'ColumnName
                qc.value = CDate(StartValue)  'Value
                ' The converted end date goes into Endvalue without being compared to the start.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between 'Criteria Type
                ' The caller's flag decides TruncDate. No DataType is set in this branch.
                qc.TruncDate = TruncDateField 'Trunc the Date Field for only the date without the time part
            ElseIf IsDate(StartValue) Then
                ' Single-date fallback, taken when EndValue is Nothing, blank or unparseable.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Last_Sync_DT" 'ColumnName
                qc.value = CDate(StartValue)  'Value
                qc.op = DataqueryOps._Equals 'Criteria Type
                qc.TruncDate = TruncDateField 'Trunc the Date Field for only the date without the time part
                ' DataType is set to "DateTime" here, as in the other single-date branches.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always truncates, so a start value carrying a time still matches on its date.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_DateTrunc(ByVal value As String)
        ' Blank or Nothing input adds nothing, and IsDate then filters out unparseable text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Last_Sync_DT" 'ColumnName
                qc.value = CDate(value)  'Value
                qc.op = DataqueryOps._Equals 'Criteria Type
                ' Fixed True, whereas the three-argument Range overload lets the caller choose.
                qc.TruncDate = True 'Trunc the Date Field for only the date without the time part
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every call adds a criterion, and a default Date is passed through as Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_GreaterThan(ByVal value As Date)
        ' The Date goes straight to AddCriteria with no parsing and no blank check.
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Last_Sync_DT_LessThan(ByVal value As Date)
        ' The upper-bound counterpart, which also adds on every call.
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Last_Sync_DT_IsNull()
        ' IsNull on Last_Sync_DT with String.Empty as the value.
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Last_Sync_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_Equals(ByVal value As String)
        ' Untrimmed exact comparison on Import_Username_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Import_Username_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Import_Username_TX.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Username_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Import_Username_TX.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Username_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Username_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Import_Username_TX.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any option test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True.
                                m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Import_Username_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Import_Username_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Import_Username_TX_IsNull()
        ' IsNull on Import_Username_TX.
        m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Import_Username_TX_IsNotNull()
        m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Import_Password_TX, with the value passed as given.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_Equals(ByVal value As String)
        ' Compared as plain text. A value with a trailing space differs from the same value
        ' without it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Import_Password_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Import_Password_TX.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Password_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Import_Password_TX.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Password_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Password_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Import_Password_TX.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Import_Password_TX, using the same codes as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value stops before dispatch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", "" or Nothing.
                    m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" gives equality with True.
                                m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty one adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_IN_List(ByVal values As List(Of String))
        ' Count > 0 gate, with entries passed as received.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Import_Password_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Import_Password_TX_IsNull()
        ' IsNull on Import_Password_TX.
        m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Import_Password_TX_IsNotNull()
        m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Import_Code_TX, compared as text.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_Equals(ByVal value As String)
        ' Untrimmed text comparison on Import_Code_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Import_Code_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains with True on Import_Code_TX.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Code_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with True on Import_Code_TX.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Code_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Import_Code_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with True on Import_Code_TX.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch on Import_Code_TX. An unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX(ByVal value As String, ByVal QueryOption As String)
        ' Dispatch runs only after the value guard passes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain Equals for "E", empty or Nothing.
                    m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' "ENC" adds equality with True.
                                m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Import_Code_TX_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Import_Code_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Import_Code_TX_IsNull()
        ' IsNull on Import_Code_TX.
        m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Import_Code_TX_IsNotNull()
        m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Default_PayTo_Vendor_ID. "0" adds no criterion, so rows with a zero pay-to id
    ''' cannot be selected through this method.
    ''' </summary>
    Public Sub SetWhere_Default_PayTo_Vendor_ID_Equals(ByVal value As String)
        ' The Nothing test keeps Trim from running on Nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "9" passes and is kept. "0", "0.00" and "abc" are all dropped here.
            If IsNumeric(value) AndAlso CDbl(value) <> 0.0R Then
                ' The accepted text is sent as a Decimal, for example "9" as 9D.
                m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the untouched string with the "Decimal" type, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Default_PayTo_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsNumeric is the only filter, so "0" is accepted.
            If IsNumeric(value) Then
                ' The raw string is passed with the "Decimal" type.
                m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws, and an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Default_PayTo_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check. An empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Default_PayTo_Vendor_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Default_PayTo_Vendor_ID_IsNull()
        ' IsNull on Default_PayTo_Vendor_ID, with the "Decimal" type.
        m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Default_PayTo_Vendor_ID_IsNotNull()
        ' Counterpart that adds IsNotNull on every call.
        m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
End Class
