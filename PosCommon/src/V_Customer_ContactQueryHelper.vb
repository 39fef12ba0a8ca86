Imports System
Imports System.Collections.Generic
Imports System.Linq

Imports GalriVik

''' <summary>
''' Helper that adds WHERE criteria to the inherited m_DataQuery, one public method per column and
''' operator. Text filters follow one pattern: a null, empty or all-space value adds nothing. The
''' value is trimmed only for that test and is passed on with any spaces it had. A caller can
''' therefore call every setter with raw form input and only filled-in fields will narrow the query.
''' </summary>
Public Class V_Customer_ContactQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Searches one phone number across Home_Phone, Cell_Phone and Fax_Phone at once, ignoring
    ''' punctuation on both sides. Example: typing "(555) 123-4567" searches for "5551234567". That
    ''' matches a stored "555.123.4567" in any of the three columns, and so does a partial entry
    ''' such as "1234567". A null or blank entry adds no criteria at all.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Contains(ByVal value As String)
        ' The Trim is only for the emptiness test. Whitespace inside the value is removed by the
        ' Replace chain on the next line, not by this check.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Strips the same five separators the column expression removes: open and close
            ' parenthesis, hyphen, space and period. Example: "(555) 123-4567" becomes "5551234567". A
            ' value made only of these characters passes the check above and ends up empty here.
            value = value.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "").Replace(".", "")
            ' Three criterion objects are taken from DataQuery.NewQueryCriteria, one for each
            ' phone column, and each is filled field by field. This is how the StartParen,
            ' EndParen and link settings below are reached, because none of the AddCriteria calls
            ' in this class pass those settings.
            Dim criteria1 As DataQueryCriteria
            criteria1 = DataQuery.NewQueryCriteria
            ' The column side is normalised in SQL with nested REPLACE calls, removing
            ' parentheses, hyphens, spaces and periods before the comparison. This lets
            ' differently formatted stored numbers compare equal to the stripped input. The
            ' expression is placed in colname verbatim, so it must stay valid SQL for the target
            ' database.
            criteria1.colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Home_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
            ' CONTAINS rather than EQUALS, so a partial number such as an exchange and line
            ' without area code still finds the record.
            criteria1.op = DataqueryOps.CONTAINS
            ' StartParen on the first criterion and EndParen on the third wrap the three phone
            ' tests in one bracketed group. Without the bracket, the ORs could bind with
            ' neighbouring AND criteria and widen the result beyond the phone search.
            criteria1.StartParen = True
            ' criteria1 receives the text already stripped of separators. An input such as "12-34
            ' 56" reaches the comparison as "123456", and the column expression drops the same
            ' separators on its side.
            criteria1.value = value
            ' OR_ on Home_Phone and Cell_Phone chains each to the next phone test, so a match in
            ' any one column is enough.
            criteria1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            ' criteria2 sets neither StartParen nor EndParen, so it sits inside the bracket that
            ' criteria1 opens and criteria3 closes.
            Dim criteria2 As DataQueryCriteria
            criteria2 = DataQuery.NewQueryCriteria
            ' Same normalising expression as for Home_Phone, applied to Cell_Phone. All three
            ' expressions must stay in step or one column would match formats the others reject.
            criteria2.colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Cell_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
            ' The same stripped variable is reused for all three criteria. The input is normalised
            ' once, before any criterion is built, so all three columns are tested with identical
            ' text.
            criteria2.value = value
            criteria2.op = DataqueryOps.CONTAINS
            criteria2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            ' criteria3 is the last of the three phone tests. Its link setting below differs from
            ' the _Or carried by the two before it.
            Dim criteria3 As DataQueryCriteria
            criteria3 = DataQuery.NewQueryCriteria
            ' Same normalising expression, applied to Fax_Phone.
            criteria3.colname = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Fax_Phone, '(', ''), ')', ''), '-', ''), ' ', ''), '.', '')"
            ' CONTAINS on every column keeps the three tests symmetrical. A fragment that finds a
            ' home number also finds the same digits stored as a cell or fax number.
            criteria3.op = DataqueryOps.CONTAINS
            criteria3.value = value
            ' Closes the group opened on Home_Phone. If a phone test is added or removed,
            ' StartParen must stay on the first one and EndParen on the last one.
            criteria3.EndParen = True
            ' NONE because Fax_Phone is the last member of the OR chain. The other two carry OR_
            ' to link forward.
            criteria3.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If
    End Sub

    ''' <summary>
    ''' Adds Contact_ID = value when the text is numeric and not zero. Zero, blank or non-numeric
    ''' text adds no filter, so an unset ID field does not restrict the query.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_Equals(ByVal value As String)
        ' AndAlso stops at the first failing test, so value.Trim() is only reached for a
        ' non-Nothing string. Example: Nothing stops at the first test, three spaces stop at the
        ' second, and " 12 " goes on to IsNumeric with its spaces still in place.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The String-to-number comparison is done by Visual Basic late conversion. "0", "0.0"
            ' and " 0 " all count as zero and are skipped. IsNumeric runs first, so the comparison
            ' is never reached with non-numeric text.
            If IsNumeric(value) AndAlso value <> 0 Then
                ' CDec turns the text into a Decimal before it is passed. IsNumeric also accepts
                ' text such as exponent forms that lie outside the Decimal range, and for those
                ' CDec throws an OverflowException instead of skipping the filter.
                Me.m_DataQuery.AddCriteria("Contact_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Contact_ID &gt; value. Unlike the Equals filter, zero is accepted here, so passing "0"
    ''' keeps every row with a positive ID. The text is passed as given together with the "Decimal"
    ''' type name.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_GreaterThan(ByVal value As String)
        ' This is the same two-step blank guard as in SetWhere_Contact_ID_Equals. A Nothing or
        ' whitespace entry leaves the query with no Contact_ID lower bound.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsNumeric is the only content check. Example: "2.5" and "-5" both pass and are used
            ' as lower bounds, while "abc" fails and adds nothing, with no exception raised.
            If IsNumeric(value) Then
                ' Unlike the Equals filter, the text goes to AddCriteria unconverted. This method
                ' never calls CDec, so it cannot raise the OverflowException that CDec can. The
                ' "Decimal" type name travels with the raw string.
                Me.m_DataQuery.AddCriteria("Contact_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Contact_ID IN (values). An empty list adds nothing. A list that is Nothing throws at
    ''' values.Count, so callers must pass a list, even an empty one. Entries are not checked for
    ''' being numeric here.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IN_List(ByVal values As List(Of String))
        ' A list with one entry still takes this branch and yields an IN criterion with a single
        ' member. Only a Count of zero skips it.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            ' The object is obtained through DataQuery rather than Me.m_DataQuery. Its column,
            ' operator and list are then assigned directly instead of going through AddCriteria.
            criteria = DataQuery.NewQueryCriteria
            ' A plain column name is used here, unlike the nested REPLACE expression that the
            ' combined phone search puts into colname.
            criteria.colname = "Contact_ID"
            ' The values go into StaticInValues rather than value, so the whole list is carried by
            ' one criterion.
            criteria.op = DataqueryOps.InQuery
            ' Entries are assigned as the caller built them. Duplicates, blanks and non-numeric
            ' strings are not removed or checked in this method.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches rows whose Contact_ID is NULL. There is no input, so this filter is always added
    ''' when called.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IsNull()
        ' Nothing here checks whether the same test was already added. Calling this twice hands
        ' AddCriteria two identical Contact_ID NULL tests.
        Me.m_DataQuery.AddCriteria("Contact_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Matches rows with any Contact_ID. It is always added when called.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IsNotNull()
        ' Calling this together with SetWhere_Contact_ID_IsNull hands AddCriteria two opposite
        ' tests on the same column. Nothing in this class prevents that combination.
        Me.m_DataQuery.AddCriteria("Contact_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Vendor_ID follows the same rules as Contact_ID: numeric and non-zero text only. A zero or
    ''' blank value leaves the query unfiltered on this column.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' A Nothing reference ends the test before Trim is called, and whitespace-only text ends
        ' it at IsNullOrEmpty. In both cases no Vendor_ID criterion is added.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' As for Contact_ID, the late-bound comparison treats any numeric spelling of zero as
            ' zero.
            If IsNumeric(value) AndAlso value <> 0 Then
                ' CDec runs only after IsNumeric and the zero test have both passed. Example: " 42
                ' " becomes the Decimal 42, and that number, not the text, is what AddCriteria
                ' receives.
                Me.m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, unlike in SetWhere_Vendor_ID_Equals.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        ' Blank or Nothing input leaves Vendor_ID with no lower bound, so the caller can pass an
        ' empty form field without effect.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' There is no zero test here. "0" passes IsNumeric and becomes a lower bound of zero,
            ' while "-1" becomes a lower bound of minus one.
            If IsNumeric(value) Then
                ' The text is passed as typed, including any surrounding spaces, together with the
                ' "Decimal" type name. No CDec conversion happens in this method.
                Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' Reading Count is the only guard. A Nothing list fails here before any criterion object
        ' is requested.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            ' The object comes from DataQuery.NewQueryCriteria, the same route taken by every
            ' IN_List method in this class.
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_ID"
            criteria.op = DataqueryOps.InQuery
            ' The string entries are assigned unchanged, even though the single-value Vendor_ID
            ' filters pass the "Decimal" type name.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This takes no argument and has no guard. Each call hands AddCriteria a NULL test on
    ''' Vendor_ID with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' This is the counterpart of SetWhere_Vendor_ID_IsNull and is just as unconditional. Each call
    ''' adds another IsNotNull test.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cust_ID equality. Blank, non-numeric or zero text adds nothing. Out-of-range numeric text
    ''' throws in CDec.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' This is the same null-then-blank guard used by the other ID filters. For Nothing, the
        ' Trim call is never reached.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' value <> 0 compares text with an Integer by late conversion. Example: "15" passes
            ' and adds Cust_ID = 15, "000" converts to zero and adds nothing, and "-15" passes
            ' because only zero is excluded.
            If IsNumeric(value) AndAlso value <> 0 Then
                ' The Decimal produced by CDec, not the original text, is handed to AddCriteria
                ' with the "Decimal" type name.
                Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cust_ID greater-than. Any numeric text is accepted, including zero and negatives.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Whitespace-only input adds no lower bound on Cust_ID.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Any numeric spelling passes here, including negatives and fractions such as "3.5".
            ' None of them are rejected for being zero or non-integer.
            If IsNumeric(value) Then
                ' As in the other ID GreaterThan filters, the raw text goes on with the "Decimal"
                ' type name and no conversion is made in this method.
                Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cust_ID IN list. A Nothing list throws and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped without error. A caller that passes an empty selection
        ' therefore gets no Cust_ID restriction at all, rather than a query that matches no rows.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            ' This column name must match the one used in the AddCriteria calls above, so that the
            ' IN test targets the same Cust_ID column.
            criteria.colname = "Cust_ID"
            criteria.op = DataqueryOps.InQuery
            ' The list is not checked for numeric entries, unlike the single-value Cust_ID
            ' filters, which run IsNumeric first.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' There is no input and no guard. Each call hands AddCriteria a Cust_ID NULL test.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' This mirrors SetWhere_Cust_ID_IsNull with IsNotNull and is added on every call.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' User_ID equality with the same numeric and non-zero guard as the other ID columns.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        ' Nothing and whitespace stop here, before IsNumeric ever sees the text.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Example: "3" passes and gives User_ID = 3, while "0.00" converts to zero and is
            ' skipped. "x3" fails IsNumeric, so the zero comparison never runs on it and no
            ' conversion error can occur.
            If IsNumeric(value) AndAlso value <> 0 Then
                ' CDec turns the accepted text into a Decimal before AddCriteria is called. That
                ' value is compared for equality under the "Decimal" type name.
                Me.m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' User_ID greater-than. Any numeric text is accepted, including zero.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        ' A blank or Nothing entry leaves User_ID without a lower bound.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero and negative numbers pass, since IsNumeric is the only test before the call.
            If IsNumeric(value) Then
                ' The text is passed unconverted with the "Decimal" type name, as in the other
                ' GreaterThan ID filters.
                Me.m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' User_ID IN list, with the same empty and Nothing behaviour as the other list filters.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list fails on Count, and an empty one is skipped. At least one entry is needed
        ' to build the IN criterion.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            ' The column name is assigned directly on the criterion object rather than passed as
            ' an AddCriteria argument.
            criteria.colname = "User_ID"
            criteria.op = DataqueryOps.InQuery
            ' The entries stay strings, and none is checked for being numeric in this method.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This is unconditional. Each call hands AddCriteria a NULL test on User_ID.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' This is also unconditional. It pairs with SetWhere_User_ID_IsNull for the opposite test.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Contact_Name_TX. Only the emptiness test trims, so " Smith " is compared with
    ''' its spaces.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Equals(ByVal value As String)
        ' Example: a value of two spaces trims to empty and adds nothing, while " Ann" passes the
        ' test and is used with its leading space.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This call has four arguments and no trailing True. That is all that separates it
            ' from SetWhere_Contact_Name_TX_EqualsNoCase, which uses the same EQUALS operator.
            Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match. The trailing True is the only argument added compared with
    ''' SetWhere_Contact_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Contains(ByVal value As String)
        ' Blank input leaves the name unfiltered, so an empty search box has no effect on this
        ' column.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True appears on every CONTAINS, STARTSWITH, ENDSWITH and EqualsNoCase
            ' call in this class. Only the plain Equals calls and the "E" branches omit it.
            Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Contact_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_StartsWith(ByVal value As String)
        ' This is the same guard as the other name filters. The trim result is discarded after the
        ' test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH is passed with the trailing True. Leading spaces in the input are not
            ' removed here before the call.
            Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Contact_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EndsWith(ByVal value As String)
        ' A blank value adds no suffix test on the name.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH is passed with the trailing True. Trailing spaces typed by the user are
            ' handed on unchanged.
            Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as SetWhere_Contact_Name_TX_Equals except for the trailing True. The operator
    ''' stays EQUALS, so it differs from the plain exact match only through that flag.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EqualsNoCase(ByVal value As String)
        ' This is the same whitespace guard as SetWhere_Contact_Name_TX_Equals, so both variants
        ' accept and reject exactly the same inputs.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This call is identical to the plain Equals call except for the fifth argument True.
            Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code. "C" gives contains, "E" or an empty code gives
    ''' exact, "SW" gives starts-with, "EW" gives ends-with and "ENC" gives exact with the trailing
    ''' True. Any other code, including lower-case spellings, adds no filter.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before any code is tested. A blank value adds nothing, whatever
        ' QueryOption holds.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Codes are tested in this order, and the first match wins.
            If QueryOption = "C" Then
                ' QueryOption is compared with =. VB string equality treats Nothing as equal to an
                ' empty string, so a Nothing code does not match "C" and falls through to the
                ' exact-match test.
                Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' No trailing True here. This is the one branch whose call matches
                ' SetWhere_Contact_Name_TX_Equals.
                Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Example: the value "Ab" with the code "SW" hands AddCriteria a prefix test on
                ' Contact_Name_TX with the trailing True.
                Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' The code "EW" maps to ENDSWITH with the trailing True, the same call as
                ' SetWhere_Contact_Name_TX_EndsWith.
                Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' An empty or Nothing code has already been taken by the "E" branch, so in
                ' practice only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Contact_Name_TX IN list. An empty list adds nothing, and Nothing throws at Count. Entries
    ''' are used as given, without trimming.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws at Count. An empty list adds no criterion on names.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Contact_Name_TX"
            criteria.op = DataqueryOps.InQuery
            ' Names in the list are assigned exactly as given. No trimming is done in this method,
            ' so " Ann" and "Ann" are distinct entries.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches contacts with no name stored. It is always added when called.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNull()
        ' There is no guard. Each call hands AddCriteria a NULL test on Contact_Name_TX with the
        ' "String" type name.
        Me.m_DataQuery.AddCriteria("Contact_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' This is the counterpart of SetWhere_Contact_Name_TX_IsNull and is just as unconditional.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Contact_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Notes_TX. Blank input adds nothing, and surrounding spaces are kept in the
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        ' Blank or Nothing notes input adds no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is the four-argument EQUALS form with no trailing True, used only for plain
            ' exact matches.
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search in Notes_TX, passed with the trailing True like the other pattern
    ''' operators.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        ' A note search made only of spaces is rejected here, even though a substring test could
        ' otherwise match them.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Example: "call back" hands AddCriteria a substring test on Notes_TX, and the space
            ' inside the phrase stays part of the search text.
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' This is a prefix filter on Notes_TX. The whitespace test only decides whether the call
    ''' happens.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True, like the other prefix filters in this class.
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' This is a suffix filter on Notes_TX. Trailing spaces in the input are passed on unchanged.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True. It uses the same EQUALS operator as
    ''' SetWhere_Notes_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        ' This is the same guard as SetWhere_Notes_TX_Equals.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS plus True. This is the only argument that differs from the plain exact call
            ' on Notes_TX.
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Contact_Name_TX. An empty or Nothing code gives an exact match,
    ''' and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is examined, so an unknown code with a blank value
        ' raises nothing and adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Codes are matched in the order C, E or empty, SW, EW, ENC. The first equal code
            ' decides, and the rest are not tested.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch is reached for "E", for an empty code and for a Nothing code,
                ' because VB string equality treats Nothing as empty.
                Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' The code "SW" maps to a prefix test with the trailing True.
                Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' The code "EW" maps to a suffix test with the trailing True.
                Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Because the "E" branch already catches an empty code, only "ENC" leads here.
                Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Notes_TX IN list. A Nothing list throws and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Notes_TX"
            criteria.op = DataqueryOps.InQuery
            ' The notes strings are assigned whole. Long text entries are not shortened or trimmed
            ' in this method.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call hands AddCriteria a NULL test on Notes_TX.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call hands AddCriteria a NOT NULL test on Notes_TX.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Email_TX, with surrounding spaces kept.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        ' Blank input adds no Email_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is a plain EQUALS with four arguments. Surrounding spaces typed by the user are
            ' kept in the value.
            Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Email_TX. This is useful for filtering by a domain part.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        ' This is the same guard as the other Email_TX filters.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Example: a fragment typed into a search box hands AddCriteria a CONTAINS test with
            ' the trailing True, matching wherever the fragment occurs in Email_TX.
            Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' The whitespace test only gates the call, and the text is passed as given.
    ''' </summary>
    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True, for matching the beginning of Email_TX.
            Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank value adds no suffix test.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True, for matching the end of Email_TX.
            Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EQUALS with the trailing True, as for the other _EqualsNoCase methods.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        ' This is the same guard as SetWhere_Email_TX_Equals.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True, matching the form used by the other EqualsNoCase
            ' methods.
            Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Email_TX filter. Only "C", "E", "SW", "EW", "ENC" or an empty code add a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the code is.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' The code "C" chooses CONTAINS with the trailing True, the same call as
            ' SetWhere_Email_TX_Contains.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch is reached for "E", for an empty code and for a Nothing code. It is
                ' the four-argument exact form.
                Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' The code "SW" chooses STARTSWITH with the trailing True.
                Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' The code "EW" chooses ENDSWITH with the trailing True.
                Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call, because an empty code is handled by the "E" branch
                ' first.
                Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Email_TX IN list, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty one adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Email_TX"
            criteria.op = DataqueryOps.InQuery
            ' The addresses are assigned as given, with no trimming of surrounding spaces in this
            ' method.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This is unconditional. Each call adds a NULL test on Email_TX.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' This is unconditional. Each call adds a NOT NULL test on Email_TX.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_Equals(ByVal value As String)
        ' Blank input adds no filter on Web_TX.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match with no trailing True.
            Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Web_TX. Whitespace-only text is rejected first.
    ''' </summary>
    Public Sub SetWhere_Web_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Web_TX, with the same whitespace guard.
    ''' </summary>
    Public Sub SetWhere_Web_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True. Leading spaces in the input are handed on as
            ' typed.
            Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' This has the same guard as the plain Equals on Web_TX and differs only in the trailing True.
    ''' </summary>
    Public Sub SetWhere_Web_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Web_TX filter using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Web_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the code is read.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' The code "C" chooses CONTAINS, and the codes below are then not tested.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch is taken for "E", an empty code or a Nothing code, and passes no
                ' trailing True.
                Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' The code "SW" chooses STARTSWITH with the trailing True.
                Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' The code "EW" chooses ENDSWITH with the trailing True.
                Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" arrives here, because an empty code is consumed by the "E" branch.
                Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Web_TX IN list. It needs a non-Nothing list, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped and a Nothing list throws.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Web_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call hands AddCriteria a NULL test on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call hands AddCriteria a NOT NULL test on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT. The text must pass IsDate, and CDate parses it with the current
    ''' culture, so the same string can mean different days on differently configured machines.
    ''' There is no TruncDate flag here, so any time part of the value is compared as well.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Blank or Nothing text is rejected before IsDate is tried.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Only text that IsDate accepts reaches CDate. Unparsable text such as "soon" is
            ' skipped without an exception.
            If IsDate(value) Then
                ' The converted Date is passed, so AddCriteria receives a Date value with the
                ' "DateTime" type name rather than the typed text.
                Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Short form of the range filter, always asking for date truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passing True makes the two-argument form give the same criterion as the three-argument
        ' form called with True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds a Creat_DT filter from up to two date strings. A blank or unparsable start adds
    ''' nothing, even if the end is valid. If both are dates, the result is BETWEEN start and end.
    ''' If only the start is a date, the result is a single equality on the start. TruncDateField is
    ''' passed through to the criterion in both cases.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The end value is not checked for Nothing here. IsDate returns False for it, which leads
        ' to the single-date branch below.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds are parsed with CDate under the current culture. No check orders them,
            ' so an end before the start is passed through as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both bounds are usable, so one BETWEEN criterion is built instead of two
                ' separate comparisons.
                Dim criteria As DataQueryCriteria
                ' Unlike the IN_List methods, this object comes from
                ' Me.m_DataQuery.NewQueryCriteria().
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                ' The start bound goes in value and the end bound in Endvalue. The BETWEEN
                ' operator reads both.
                criteria.value = CDate(StartValue)
                ' CDate on the end value is only reached after IsDate(EndValue) has passed in the
                ' If condition. The ElseIf branch below never reads EndValue.
                criteria.Endvalue = CDate(EndValue)
                ' BETWEEN here reads the start from value and the end from Endvalue, as assigned
                ' just above.
                criteria.op = DataqueryOps.BETWEEN
                ' With the short overload this is always True. Callers wanting exact timestamps
                ' must use this overload with False.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' This branch is reached when the start is a date but the end is Nothing, blank or
                ' unparsable. Example: a valid start with the end "n/a" gives a single equality on
                ' the start instead of a range.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                ' Only the start bound is used, and Endvalue is not assigned on this branch.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                ' The caller's TruncDateField is used here too, so the two-argument Range overload
                ' gives a truncated equality when the end is unusable.
                criteria.TruncDate = TruncDateField
                ' The DataType is set explicitly on this branch, as in the DateTrunc filter. The
                ' BETWEEN branch above does not set it.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced on. It behaves like the single-date case of the
    ''' range filter with truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped here rather than thrown on by CDate.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' The object is created through Me.m_DataQuery and then filled field by field,
                ' like the range branches.
                criteria.colname = "Creat_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' This is fixed to True whatever the caller wants. It is the difference from
                ' SetWhere_Creat_DT_Equals, which makes no TruncDate setting.
                criteria.TruncDate = True
                ' DataType is set by hand because this criterion is not created through
                ' AddCriteria, which takes the type name as an argument.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, not text, so there is no parsing or culture step. A Nothing argument becomes
    ''' the Date default value and the filter is still added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' There is no guard, because a Date parameter cannot be blank. Each call adds a lower
        ' bound on Creat_DT.
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than on Creat_DT. Like the greater-than filter, it is always added when called.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' This is the upper-bound counterpart. Paired with SetWhere_Creat_DT_GreaterThan, it
        ' builds an interval from two separate criteria.
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call hands AddCriteria a NULL test on Creat_DT with the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call hands AddCriteria a NOT NULL test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY, with surrounding spaces kept.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Blank input adds no Creat_BY filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match on Creat_BY, with no trailing True.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Creat_BY, guarded like the others.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Creat_BY filter. An empty or Nothing code gives an exact match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" is tested first, so it wins over every later code.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call, because an empty code is taken by the "E" branch
                ' above.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Creat_BY IN list, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Creat_BY"
            criteria.op = DataqueryOps.InQuery
            ' The entries are used as given. No trimming is done in this method.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This is unconditional. Each call adds a NULL test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' This is unconditional. Each call adds a NOT NULL test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT using the same IsDate and CDate rules as SetWhere_Creat_DT_Equals. No
    ''' truncation is applied here.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing on Mod_DT.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsDate gates CDate, so unparsable text is skipped instead of throwing.
            If IsDate(value) Then
                ' The parsed Date goes to AddCriteria with the "DateTime" type name and no
                ' TruncDate setting.
                Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults to truncation, like SetWhere_Creat_DT_Range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' True is passed, so the short form and the long form with True build the same criterion.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three outcomes as the Creat_DT range. A blank start adds nothing. A valid start with an
    ''' unusable end gives an equality test. Two valid dates give BETWEEN.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing start ends the method here, even when EndValue holds a valid date, so an
        ' end-only entry adds no bound at all.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Neither bound order nor a time part is adjusted. The values are passed as CDate
            ' returns them.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both values parse, so a single BETWEEN criterion covers the range.
                Dim criteria As DataQueryCriteria
                ' The object comes from Me.m_DataQuery, as in every date range method.
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                ' EndValue is only converted after IsDate has accepted it in the If condition.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is copied onto the criterion. The two-argument overload always
                ' supplies True.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' This branch is taken when the start parses and the end does not, and it builds
                ' an equality on the start only.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                ' Only the start value is converted here, and EndValue is not read on this branch.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                ' The same caller flag is used as in the BETWEEN branch, so truncation behaves
                ' consistently whichever branch runs.
                criteria.TruncDate = TruncDateField
                ' DataType is set on this branch, as in the DateTrunc filter. The BETWEEN branch
                ' above leaves it unset.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mod_DT equality with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped, so CDate never sees it.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' The column is Mod_DT, and every other field of this criterion is set by hand
                ' below.
                criteria.colname = "Mod_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' TruncDate is forced on here, unlike in SetWhere_Mod_DT_Equals.
                criteria.TruncDate = True
                ' The type name is assigned directly because this criterion does not go through
                ' AddCriteria.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date directly, so no culture-dependent parsing happens.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' There is no guard. Each call adds a lower bound on Mod_DT from the given Date.
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' There is no guard. Each call adds an upper bound on Mod_DT from the given Date.
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Blank input adds no Mod_BY filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match with no trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as SetWhere_Mod_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Mod_BY filter. An unrecognised code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever QueryOption is.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" is tested first and chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" arrives here, because an empty code is handled earlier.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Mod_BY IN list. An empty list adds nothing, and Nothing throws.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Mod_BY"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned as given.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is filtered as text. The value is passed exactly as given, so the caller's spelling
    ''' and case must match what is stored.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Blank or Nothing input adds no Activ_YN filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value goes on unchanged with the "String" type name and no trailing True.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring test on Activ_YN, guarded like every text filter.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as SetWhere_Activ_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True. This is the only way it differs from
            ' SetWhere_Activ_YN_Equals.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Activ_YN filter using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Activ_YN IN list. For example, a list with both stored flag values would match either state.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            ' The values are assigned as given.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown13 is filtered as a text column. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_Equals(ByVal value As String)
        ' Blank input adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match on lblCustomDropdown13.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as SetWhere_lblCustomDropdown13_Equals.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomDropdown13. Only the listed codes add a criterion.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS and ends the chain.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' lblCustomDropdown13 IN list, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomDropdown13"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown13", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown13", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown14 is filtered as text, with surrounding spaces kept.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomDropdown14.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomDropdown14, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomDropdown14"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown14", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown14", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDate15 equality. The text must pass IsDate and is parsed by CDate in the current
    ''' culture.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Only text that IsDate accepts is converted, so bad text is skipped rather than
            ' thrown on.
            If IsDate(value) Then
                ' A Date with the "DateTime" type name and no TruncDate setting.
                Me.m_DataQuery.AddCriteria("lblCustomDate15", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Short form of the lblCustomDate15 range, with truncation on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField.
        SetWhere_lblCustomDate15_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The lblCustomDate15 range uses the same start-required logic as the Creat_DT range. Without
    ''' a usable end, it becomes an equality on the start.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing start stops the method here, even if the end is a valid date.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds must parse for the BETWEEN branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                ' The object comes from Me.m_DataQuery.
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate15"
                criteria.value = CDate(StartValue)
                ' The end is only converted after IsDate has accepted it.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is applied.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Only the start parsed, so an equality is built.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate15"
                ' EndValue is not read on this branch.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set only on this branch.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' lblCustomDate15 equality with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped here.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' lblCustomDate15 is the target column for this hand-built criterion.
                criteria.colname = "lblCustomDate15"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' TruncDate is always True here.
                criteria.TruncDate = True
                ' DataType is assigned directly because AddCriteria is not used.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so a Nothing argument becomes the Date default and is still added as a filter.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_GreaterThan(ByVal value As Date)
        ' There is no guard. Each call adds a lower bound on lblCustomDate15.
        Me.m_DataQuery.AddCriteria("lblCustomDate15", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper-bound counterpart of SetWhere_lblCustomDate15_GreaterThan. It takes a Date, so there
    ''' is nothing to parse.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_LessThan(ByVal value As Date)
        ' There is no guard. Each call adds an upper bound on lblCustomDate15.
        Me.m_DataQuery.AddCriteria("lblCustomDate15", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDate15.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate15", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDate15.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate15", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDate16 equality with the same parsing rules as the other date columns.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsDate gates CDate.
            If IsDate(value) Then
                ' A Date with the "DateTime" type name and no TruncDate setting.
                Me.m_DataQuery.AddCriteria("lblCustomDate16", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Short Range overload for lblCustomDate16. It always asks for truncation.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField.
        SetWhere_lblCustomDate16_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The lblCustomDate16 range gives BETWEEN with two valid dates, equality with only a valid
    ''' start, and nothing without a start.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing start adds nothing, even with a valid end.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Two valid dates give BETWEEN.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                ' The object comes from Me.m_DataQuery.
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate16"
                criteria.value = CDate(StartValue)
                ' The end is only converted after IsDate has passed.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is applied.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Only the start parsed, so this builds an equality.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate16"
                ' EndValue is not read here.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set only on this branch.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' lblCustomDate16 equality with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' The target column is lblCustomDate16.
                criteria.colname = "lblCustomDate16"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' TruncDate is always True here.
                criteria.TruncDate = True
                ' DataType is assigned directly.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate16 from a Date, with nothing to parse.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_GreaterThan(ByVal value As Date)
        ' Each call adds a lower bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate16", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate16 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_LessThan(ByVal value As Date)
        ' Each call adds an upper bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate16", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDate16.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate16", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDate16.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate16", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown17 is filtered as text.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomDropdown17.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomDropdown17, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomDropdown17"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown17", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown17", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDate18 equality. Text that is not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsDate gates CDate.
            If IsDate(value) Then
                ' A Date with the "DateTime" type name and no TruncDate setting.
                Me.m_DataQuery.AddCriteria("lblCustomDate18", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Short Range overload for lblCustomDate18. It always asks for truncation.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField.
        SetWhere_lblCustomDate18_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The lblCustomDate18 range follows the same rules as the other range filters.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing start adds nothing, even with a valid end.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Two valid dates give BETWEEN.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                ' The object comes from Me.m_DataQuery.
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate18"
                criteria.value = CDate(StartValue)
                ' The end is only converted after IsDate has passed.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is applied.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Only the start parsed, so this builds an equality.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate18"
                ' EndValue is not read here.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set only on this branch.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' lblCustomDate18 equality with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' The target column is lblCustomDate18.
                criteria.colname = "lblCustomDate18"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' TruncDate is always True here.
                criteria.TruncDate = True
                ' DataType is assigned directly.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate18 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_GreaterThan(ByVal value As Date)
        ' Each call adds a lower bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate18", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate18 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_LessThan(ByVal value As Date)
        ' Each call adds an upper bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate18", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDate18.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate18", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDate18.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate18", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDate19 equality, parsed in the current culture.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsDate gates CDate.
            If IsDate(value) Then
                ' A Date with the "DateTime" type name and no TruncDate setting.
                Me.m_DataQuery.AddCriteria("lblCustomDate19", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Short Range overload for lblCustomDate19. It always asks for truncation.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField.
        SetWhere_lblCustomDate19_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The lblCustomDate19 range follows the same rules as the other range filters.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing start adds nothing, even with a valid end.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Two valid dates give BETWEEN.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                ' The object comes from Me.m_DataQuery.
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate19"
                criteria.value = CDate(StartValue)
                ' The end is only converted after IsDate has passed.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is applied.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Only the start parsed, so this builds an equality.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate19"
                ' EndValue is not read here.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set only on this branch.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' lblCustomDate19 equality with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' The target column is lblCustomDate19.
                criteria.colname = "lblCustomDate19"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' TruncDate is always True here.
                criteria.TruncDate = True
                ' DataType is assigned directly.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate19 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_GreaterThan(ByVal value As Date)
        ' Each call adds a lower bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate19", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate19 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_LessThan(ByVal value As Date)
        ' Each call adds an upper bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate19", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDate19.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate19", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDate19.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate19", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDate20 equality, parsed in the current culture.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsDate gates CDate.
            If IsDate(value) Then
                ' A Date with the "DateTime" type name and no TruncDate setting.
                Me.m_DataQuery.AddCriteria("lblCustomDate20", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Short Range overload for lblCustomDate20. It always asks for truncation.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField.
        SetWhere_lblCustomDate20_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The lblCustomDate20 range gives BETWEEN with two valid dates, equality with only a valid
    ''' start, and nothing without a start.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing start adds nothing, even with a valid end.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Two valid dates give BETWEEN.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                ' The object comes from Me.m_DataQuery.
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate20"
                criteria.value = CDate(StartValue)
                ' The end is only converted after IsDate has passed.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is applied.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Only the start parsed, so this builds an equality.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate20"
                ' EndValue is not read here.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set only on this branch.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' lblCustomDate20 equality with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' The target column is lblCustomDate20.
                criteria.colname = "lblCustomDate20"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' TruncDate is always True here.
                criteria.TruncDate = True
                ' DataType is assigned directly.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate20 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_GreaterThan(ByVal value As Date)
        ' Each call adds a lower bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate20", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate20 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_LessThan(ByVal value As Date)
        ' Each call adds an upper bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate20", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDate20.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate20", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDate20.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate20", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomText21 is filtered as text. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomText21.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomText21, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomText21"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomText21", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomText21", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDate22 equality with IsDate validation.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsDate gates CDate.
            If IsDate(value) Then
                ' A Date with the "DateTime" type name and no TruncDate setting.
                Me.m_DataQuery.AddCriteria("lblCustomDate22", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Short Range overload for lblCustomDate22. It always asks for truncation.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField.
        SetWhere_lblCustomDate22_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The lblCustomDate22 range follows the same rules as the other range filters.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing start adds nothing, even with a valid end.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Two valid dates give BETWEEN.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                ' The object comes from Me.m_DataQuery.
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate22"
                criteria.value = CDate(StartValue)
                ' The end is only converted after IsDate has passed.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is applied.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Only the start parsed, so this builds an equality.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "lblCustomDate22"
                ' EndValue is not read here.
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set only on this branch.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' lblCustomDate22 equality with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_DateTrunc(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unparsable text is skipped.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria()
                ' The target column is lblCustomDate22.
                criteria.colname = "lblCustomDate22"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                ' TruncDate is always True here.
                criteria.TruncDate = True
                ' DataType is assigned directly.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate22 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_GreaterThan(ByVal value As Date)
        ' Each call adds a lower bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate22", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate22 from a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_LessThan(ByVal value As Date)
        ' Each call adds an upper bound.
        Me.m_DataQuery.AddCriteria("lblCustomDate22", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDate22.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate22", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDate22.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDate22", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomText23 is filtered as text.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomText23.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomText23, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomText23"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomText23", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomText23", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomBool24 is compared as a "String", not as a Boolean. The caller's text must match
    ''' the stored representation exactly.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing here, as in every text filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value goes on as text with the "String" type name and no conversion to Boolean.
            Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True, applied to the text form of the column.
            Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomBool24. The pattern codes apply even though the column is
    ''' compared as text.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' lblCustomBool24 IN list. It can match several stored spellings at once.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomBool24"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomBool24", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomBool24", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomBool25 is compared as a "String", so the value text must match what is stored.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomBool25.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is passed as text with no Boolean conversion.
            Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomBool25, using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomBool25, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomBool25"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomBool25", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomBool25", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomBool26 is compared as a "String".
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomBool26.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is passed as text with no Boolean conversion.
            Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomBool26, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomBool26, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomBool26"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomBool26", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomBool26", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown27 is filtered as text.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomDropdown27.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomDropdown27, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomDropdown27"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown27", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown27", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown28 is filtered as text.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_Equals(ByVal value As String)
        ' Blank input adds nothing on lblCustomDropdown28.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on lblCustomDropdown28, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "lblCustomDropdown28"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown28", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomDropdown28", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Address_TX, with surrounding spaces kept.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' Blank input adds no Address_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Example: a fragment such as "Main" hands AddCriteria a CONTAINS test with the
            ' trailing True.
            Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Address_TX filter. "C" is the usual choice for partial street text.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Address_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Address_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        ' Blank input adds no City_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven City_TX filter, using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any code is tested.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on City_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "City_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()
        Me.m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        ' Blank input adds no State_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven State_TX filter, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on State_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "State_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()
        Me.m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zip_TX is filtered as text, so leading zeros are kept as typed.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        ' Blank input adds no Zip_TX filter. Whitespace-only text is rejected, but inner spaces
        ' are kept.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The text is passed as typed with the "String" type name. No number conversion is
            ' applied.
            Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix match on Zip_TX allows searching by a leading part of the code.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        ' A blank prefix adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Example: typing "02" hands AddCriteria a STARTSWITH test on "02", leading zero
            ' included.
            Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Zip_TX filter, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Zip_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Zip_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged, leading zeros included.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        ' Blank input adds no Country_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Country_TX filter, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Country_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Country_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Address_CD is filtered as text.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Equals(ByVal value As String)
        ' Blank input adds no Ref_Address_CD filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The code is passed as text with the "String" type name.
            Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Ref_Address_CD filter, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Ref_Address_CD, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Address_CD"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Address_ID equality with the numeric and non-zero guard shared by all ID columns.
    ''' </summary>
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
        ' Nothing or whitespace stops here, before the numeric test below.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A zero or non-numeric value skips the filter. Out-of-range numeric text throws in
            ' CDec.
            If IsNumeric(value) AndAlso value <> 0 Then
                ' Example: "8" becomes the Decimal 8 and is matched for equality on Address_ID.
                Me.m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Address_ID greater-than. Zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
        ' Blank input adds no lower bound on Address_ID.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsNumeric is the only content check, so negative and fractional text both pass.
            If IsNumeric(value) Then
                ' The text is passed unconverted with the "Decimal" type name.
                Me.m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Address_ID IN list. The entries are passed as strings without a numeric check.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            ' The column is named directly on the criterion rather than passed to AddCriteria.
            criteria.colname = "Address_ID"
            criteria.op = DataqueryOps.InQuery
            ' The strings are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Address_ID.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Address_ID.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the raw Home_Phone text. No punctuation is removed here, so "555-1234" will
    ''' not match a stored "5551234". Use SetWhere_Phone_TX_Contains for format-independent
    ''' matching.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
        ' Blank input adds no Home_Phone filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The typed formatting is kept in the value and compared against the raw column.
            Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Home_Phone as stored, without the separator stripping of the combined
    ''' phone search.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
        ' Blank input adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Example: "123-4" only finds rows whose stored Home_Phone holds those exact
            ' characters, hyphen included.
            Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on the raw Home_Phone text.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True. Separators are not removed.
            Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on the raw Home_Phone text.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True, on the unstripped column.
            Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Home_Phone filter. It compares against the stored formatting.
    ''' </summary>
    Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS on the raw column, with no separator stripping as in the
            ' combined phone search.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Home_Phone IN list. The entries must match the stored formatting exactly.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Home_Phone"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged, separators included.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IsNull()
        Me.m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IsNotNull()
        Me.m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Home_Extension_TX is filtered as text.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Equals(ByVal value As String)
        ' Blank input adds no Home_Extension_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Home_Extension_TX filter, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Home_Extension_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Home_Extension_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the raw Cell_Phone text, with no separator removal.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
        ' Blank input adds no Cell_Phone filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The typed formatting is compared against the raw column.
            Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on the raw Cell_Phone text.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True. Separators are not removed.
            Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Cell_Phone filter, comparing formatted text as stored.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS on the unstripped column.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Cell_Phone, matched against the raw stored text.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Cell_Phone"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged, separators included.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IsNull()
        Me.m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cell_Extension_TX is filtered as text.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Equals(ByVal value As String)
        ' Blank input adds no Cell_Extension_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Cell_Extension_TX filter, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Cell_Extension_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Cell_Extension_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the raw Fax_Phone text, with no separator removal.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)
        ' Blank input adds no Fax_Phone filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The typed formatting is compared against the raw column.
            Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on the raw Fax_Phone text.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True. Separators are not removed.
            Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Fax_Phone filter, comparing formatted text as stored.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS on the unstripped column.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Fax_Phone, matched against the raw stored text.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Fax_Phone"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged, separators included.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNull()
        Me.m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNotNull()
        Me.m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Fax_Extension_TX is filtered as text.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Equals(ByVal value As String)
        ' Blank input adds no Fax_Extension_TX filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A four-argument exact match.
            Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring filter on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' CONTAINS with the trailing True.
            Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix filter on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' STARTSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' A suffix filter on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' ENDSWITH with the trailing True.
            Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' The same guard as the plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EQUALS with the trailing True.
            Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Fax_Extension_TX filter, using the shared code table.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns first.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' "C" chooses CONTAINS.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is taken for "E", an empty code or a Nothing code.
                Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" chooses a prefix test.
                Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" chooses a suffix test.
                Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                Me.m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Fax_Extension_TX, following the shared list rules.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list is skipped.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Fax_Extension_TX"
            criteria.op = DataqueryOps.InQuery
            ' The entries are assigned unchanged.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a NULL test on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Each call adds a NOT NULL test on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


End Class
