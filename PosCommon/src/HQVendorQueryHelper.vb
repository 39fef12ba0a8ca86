' Builds filter criteria on vendor columns, one column and one test per public method, and writes
' them to a shared query object. String-typed columns offer exact, contains, starts-with,
' ends-with, no-case-equals, code-selected, IN-list and null tests. Numeric columns offer equals,
' greater-than, IN-list and null tests, and date columns offer equals, range, truncated-date,
' greater/less and null tests. Each method first screens its raw argument: Nothing, empty,
' whitespace-only, non-numeric or non-date input is dropped without an error. Usable input is then
' passed to m_DataQuery.AddCriteria with a column name, a value, a type tag and a DataqueryOps
' operator, or copied into a DataQueryCriteria obtained from NewQueryCriteria. No method reads
' back, replaces or removes a criterion, so callers may invoke any number of setters in any order,
' and the query object is the only state they share.
Imports System
Imports System.Collections.Generic
Imports GalriVik

''' <summary>
''' Every public method follows one shape: validate the argument, then record one criterion for one
''' fixed column name. Nothing is returned, and rejected input leaves the query as it was.
''' AddCriteria calls and date criteria go through m_DataQuery, while IN lists are built through
''' Me.DataQuery; this class declares neither member.
''' </summary>
Public Class HQVendorQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Takes no arguments and records no criteria, so a new helper starts from whatever query state
    ''' the base constructor leaves in place.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#Region "HQVendorQueryHelper SetWhere_Vendor_ID Statements"

    ' SetWhere_Vendor_ID_Equals
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' The guards run top to bottom and the first match ends the method. Nothing or "" stops
        ' before Trim can be called on Nothing, which would throw. Then whitespace-only text,
        ' non-numeric text and any value equal to zero are rejected in turn. Traced: "42" adds
        ' Vendor_ID equals 42D, "-3" adds -3D, "0" and "0.00" both give CDbl 0 and add nothing,
        ' and "abc" fails IsNumeric and adds nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        ElseIf CDbl(value) = 0 Then
        Else
            ' CDec converts the text so that AddCriteria receives a Decimal to go with the
            ' "Decimal" tag. IsNumeric and CDbl accept magnitudes beyond the Decimal range, so
            ' "1E30" passes every guard and then makes CDec throw OverflowException. Both parsing
            ' steps follow the current culture's number format.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Vendor_ID_GreaterThan
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        ' Uses the same blank and IsNumeric guards as the Equals form but has no zero test, so "0"
        ' is accepted and produces a greater-than-zero criterion.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        Else
            ' Unlike the Equals form, the unconverted string goes to AddCriteria next to the
            ' "Decimal" tag. "15" arrives as text here, while the Equals form would send 15D.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' SetWhere_Vendor_ID_IN_List
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read with no check and would throw. An
        ' empty list adds nothing. A non-empty list is used as given, with no check that its
        ' entries are numeric, non-blank or distinct.
        If values.Count > 0 Then
            ' Instead of calling AddCriteria, this gets a blank criterion from Me.DataQuery and
            ' sets its fields one by one. Nothing afterwards passes c anywhere else, so the
            ' settings take effect only through the object that NewQueryCriteria returned.
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Vendor_ID"
            c.op = DataqueryOps.InQuery
            ' The whole list goes into StaticInValues, and neither a single value nor a DataType
            ' is set. Passing {"3","8"} puts both strings into the criterion, still as text.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Vendor_ID_IsNull
    Public Sub SetWhere_Vendor_ID_IsNull()
        ' There is no argument to validate. String.Empty only fills AddCriteria's value parameter,
        ' and DataqueryOps.IsNULL names the test. Each call issues the same AddCriteria call
        ' again.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Vendor_ID_IsNotNull
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        ' Differs from the IsNull method only in the operator. Calling both on one helper sends
        ' two opposite Vendor_ID criteria to the same query.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Vendor_Name_TX Statements"

    ' SetWhere_Vendor_Name_TX_Equals
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        ' Text columns need only two guards. Nothing or "" is tested first so that Trim is never
        ' called on Nothing, and whitespace-only text such as "   " is tested second. There is no
        ' format check, so digits or punctuation pass.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' value reaches AddCriteria exactly as received, surrounding spaces included, because
            ' only the emptiness test used the trimmed form. No fifth argument is passed, which is
            ' what separates this from EqualsNoCase.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Vendor_Name_TX_Contains
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        ' Blank input is ignored without an error, so an unfilled search field adds no
        ' Vendor_Name_TX criterion at all.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Passes DataqueryOps.Contains with a trailing True. StartsWith, EndsWith and
            ' EqualsNoCase pass the same True, but plain Equals does not.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Vendor_Name_TX_StartsWith
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' "Ac" is forwarded unchanged; this method neither trims nor changes the case of the
            ' prefix.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Vendor_Name_TX_EndsWith
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Mirrors StartsWith with DataqueryOps.EndsWith; the suffix text is not altered here.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Vendor_Name_TX_EqualsNoCase
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Uses the same operator as Equals, and the extra True argument to AddCriteria is the
            ' only difference.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Vendor_Name_TX
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Gathers the five single-operator forms behind a code in QueryOption. The blank-value
        ' guards run before the code is examined, so a blank value adds nothing whatever code is
        ' passed.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Codes map as follows: "C" to Contains, "E" or "" to Equals, "SW" to StartsWith, "EW"
            ' to EndsWith, and "ENC" to Equals with True. A code matching no branch, such as "X",
            ' falls through and adds nothing. A Nothing string compares equal to "" under VB's =
            ' operator, so a Nothing QueryOption also selects Equals.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' The "" half of this condition is never reached, because the "E" branch above has
                ' already taken the empty code. Only "ENC" arrives here.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Vendor_Name_TX_IN_List
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        ' Count is read with no Nothing check, so the list object must exist. A list with zero
        ' items adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Vendor_Name_TX"
            c.op = DataqueryOps.InQuery
            ' The list is attached without trimming or dropping blank entries, so an item of ""
            ' stays in StaticInValues as given.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Vendor_Name_TX_IsNull
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        ' The null test is tagged "String", and String.Empty fills the value parameter because the
        ' test has no operand.
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Vendor_Name_TX_IsNotNull
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        ' The not-null counterpart, differing only in the operator passed.
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Vendor_YN Statements"

    ' SetWhere_Vendor_YN_Equals
    Public Sub SetWhere_Vendor_YN_Equals(ByVal value As String)
        ' Guards in order: Nothing or "" first, which keeps Trim off a Nothing reference, then
        ' whitespace-only. "Y" passes, and so would "YES" or "7", since the length and letters are
        ' not checked.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match with no True flag. value is sent untrimmed, so " Y" and "Y" arrive as
            ' different strings.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Vendor_YN_Contains
    Public Sub SetWhere_Vendor_YN_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains on this column follows the same pattern as the text columns: blank input
            ' adds nothing, and anything else goes to AddCriteria with True.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Vendor_YN_StartsWith
    Public Sub SetWhere_Vendor_YN_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test carrying the True flag, sent only after both blank guards pass.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Vendor_YN_EndsWith
    Public Sub SetWhere_Vendor_YN_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test carrying the True flag; the value reaches AddCriteria exactly as
            ' given.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Vendor_YN_EqualsNoCase
    Public Sub SetWhere_Vendor_YN_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The True argument is all that separates this from SetWhere_Vendor_YN_Equals; the
            ' operator is the same _Equals.
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Vendor_YN
    Public Sub SetWhere_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
        ' Blank value wins over QueryOption. SetWhere_Vendor_YN("", "C") adds nothing because the
        ' first guard ends the method before the code is read.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' "C" adds Contains with True. "E" or an empty code adds a plain _Equals without the
            ' flag, and "SW" and "EW" add prefix and suffix tests.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Reached only for "ENC", because an empty code was already consumed by the "E"
                ' branch. Any code left after this test adds no criterion.
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Vendor_YN_IN_List
    Public Sub SetWhere_Vendor_YN_IN_List(ByVal values As List(Of String))
        ' The list must not be Nothing, since Count is read with no check. An empty list leaves
        ' the query untouched.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Vendor_YN"
            c.op = DataqueryOps.InQuery
            ' The caller's List(Of String) is assigned to StaticInValues, and no DataType or
            ' single value is set for this IN test.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Vendor_YN_IsNull
    Public Sub SetWhere_Vendor_YN_IsNull()
        ' Null test on the column; no input, with String.Empty in the value slot and a "String"
        ' tag.
        m_DataQuery.AddCriteria("Vendor_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Vendor_YN_IsNotNull
    Public Sub SetWhere_Vendor_YN_IsNotNull()
        ' Not-null test for the same column. It is independent of the IsNull call and does not
        ' cancel one made earlier.
        m_DataQuery.AddCriteria("Vendor_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Mfg_YN Statements"

    ' SetWhere_Mfg_YN_Equals
    Public Sub SetWhere_Mfg_YN_Equals(ByVal value As String)
        ' Screens out Nothing, "" and whitespace-only text in that order. Only the first test is
        ' safe on Nothing, so it must stay ahead of the Trim test.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Plain exact test without the True flag, and value is forwarded untrimmed.
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Mfg_YN_Contains
    Public Sub SetWhere_Mfg_YN_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' DataqueryOps.Contains with True; the search text is neither shortened nor trimmed
            ' here.
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Mfg_YN_StartsWith
    Public Sub SetWhere_Mfg_YN_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Prefix test with True; the same two guards decide whether any criterion is added.
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Mfg_YN_EndsWith
    Public Sub SetWhere_Mfg_YN_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Suffix test with True; whitespace-only text such as "  " never reaches this call.
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Mfg_YN_EqualsNoCase
    Public Sub SetWhere_Mfg_YN_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Same _Equals operator as SetWhere_Mfg_YN_Equals, plus the trailing True.
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Mfg_YN
    Public Sub SetWhere_Mfg_YN(ByVal value As String, ByVal QueryOption As String)
        ' Value guards come first. A non-blank value with an unrecognised QueryOption passes these
        ' guards and still adds nothing, because no inner branch matches.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Traced: ("Y","E") adds _Equals, ("Y","") adds the same _Equals, ("Y","ENC") adds
            ' _Equals with True, and ("Y","Z") adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' This branch receives only "ENC"; an empty QueryOption has already been routed to
                ' the plain equals branch above.
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Mfg_YN_IN_List
    Public Sub SetWhere_Mfg_YN_IN_List(ByVal values As List(Of String))
        ' Reading Count is the only check. A Nothing list throws, and an empty one is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Mfg_YN"
            c.op = DataqueryOps.InQuery
            ' StaticInValues receives the list; the entries are not validated against any expected
            ' letters.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Mfg_YN_IsNull
    Public Sub SetWhere_Mfg_YN_IsNull()
        ' IsNULL with the "String" tag; String.Empty is not a search value here.
        m_DataQuery.AddCriteria("Mfg_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Mfg_YN_IsNotNull
    Public Sub SetWhere_Mfg_YN_IsNotNull()
        ' IsNotNULL with the "String" tag, issued again on each call.
        m_DataQuery.AddCriteria("Mfg_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Notes_TX Statements"

    ' SetWhere_Notes_TX_Equals
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        ' Nothing and "" are caught before Trim is called, and whitespace-only text is caught
        ' next. Everything else is accepted, however long.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact comparison with no True flag, sent with the raw text including any padding.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Notes_TX_Contains
    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True. This is the form that the "C" code in SetWhere_Notes_TX also
            ' produces.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Notes_TX_StartsWith
    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with, matching the "SW" branch of SetWhere_Notes_TX argument for argument.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Notes_TX_EndsWith
    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with, matching the "EW" branch argument for argument.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Notes_TX_EqualsNoCase
    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Identical to the "ENC" branch below: _Equals with the True flag.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Notes_TX
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        ' Screens the value first. A whitespace-only note such as " " adds nothing even with a
        ' valid QueryOption.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Each branch makes the same AddCriteria call as one of the single-operator methods
            ' above, so a change to one form should be mirrored in the other.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Effectively tested only for "ENC"; the "" alternative can never reach here.
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Notes_TX_IN_List
    Public Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
        ' Throws on a Nothing list, because Count is read unguarded; a list with no items adds
        ' nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Notes_TX"
            c.op = DataqueryOps.InQuery
            ' The list becomes StaticInValues directly; blank or duplicate entries are kept.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Notes_TX_IsNull
    Public Sub SetWhere_Notes_TX_IsNull()
        ' No-argument null test; String.Empty occupies the value parameter only.
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Notes_TX_IsNotNull
    Public Sub SetWhere_Notes_TX_IsNotNull()
        ' The not-null form, tagged "String" like the other Notes_TX criteria.
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Creat_BY Statements"

    ' SetWhere_Creat_BY_Equals
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' The same two-stage blank check as the other text columns. The Nothing test must stay
        ' first because Trim on Nothing would throw.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match with no trailing flag; "adm " with a trailing space is sent as-is.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Creat_BY_Contains
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True; any non-blank fragment, including a single character, is
            ' accepted.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Creat_BY_StartsWith
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Prefix test with True, added only when the value is not blank.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Creat_BY_EndsWith
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Suffix test with True; this method adds no length or character checks.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Creat_BY_EqualsNoCase
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Only the trailing True distinguishes this from SetWhere_Creat_BY_Equals.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Creat_BY
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Blank values end the method before QueryOption is looked at, so no code can turn a blank
        ' value into a criterion.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' One AddCriteria call at most: the If/ElseIf chain stops at the first code that
            ' matches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" gets here, because "" was matched earlier by the "E" condition.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Creat_BY_IN_List
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' The method throws on a Nothing list and ignores an empty one.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Creat_BY"
            c.op = DataqueryOps.InQuery
            ' Whatever strings the list holds are attached without conversion or filtering.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Creat_BY_IsNull
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Records a null test on Creat_BY; no caller input is involved.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Creat_BY_IsNotNull
    Public Sub SetWhere_Creat_BY_IsNotNull()
        ' Records a not-null test on Creat_BY, once per call.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Creat_DT Statements"

    ' SetWhere_Creat_DT_Equals
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Three guards: Nothing or "", whitespace-only, then IsDate. The last is an ElseIf with no
        ' Else, so text that IsDate rejects, such as "soon", falls through and adds nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        ElseIf IsDate(value) Then
            ' CDate parses with the current culture, and a date-only string becomes midnight of
            ' that day. TruncDate is not set here, so the full DateTime goes out with the
            ' "DateTime" tag, unlike SetWhere_Creat_DT_DateTrunc.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Creat_DT_Range
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload forwards with TruncDateField = True, so callers that omit the
        ' flag get criteria with TruncDate set.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ' SetWhere_Creat_DT_Range
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blankness. EndValue is tested only by IsDate, which
        ' returns False for Nothing and "". Outcomes: both parse gives one Between criterion;
        ' start parses but end does not gives a single equals on the start; start blank or
        ' unparsable gives nothing, even when EndValue is a valid date.
        If String.IsNullOrEmpty(StartValue) Then
        ElseIf String.IsNullOrEmpty(StartValue.Trim) Then
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Built field by field rather than through AddCriteria because Between needs both
            ' value and Endvalue. The two dates are not compared, so a start later than the end is
            ' passed through as given.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = DataqueryOps.Between
            ' TruncDate takes the caller's flag. DataType is not assigned in this branch, unlike
            ' the fallback below, so it keeps whatever NewQueryCriteria gave the object.
            c.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Fallback when EndValue is missing or not a date: the range collapses to an equals
            ' test on StartValue, with the same TruncDateField flag.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ' This branch sets the type tag explicitly to "DateTime".
            c.DataType = "DateTime"
        End If
    End Sub

    ' SetWhere_Creat_DT_DateTrunc
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Only a value that passes the blank checks and IsDate reaches the criterion; anything
        ' else is ignored.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        ElseIf IsDate(value) Then
            ' Identical to the single-date fallback of SetWhere_Creat_DT_Range, except that
            ' TruncDate is always True here and is not taken from a parameter.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ' SetWhere_Creat_DT_GreaterThan
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' Takes a DateTime rather than text, so there is no parsing or blank check. Passing
        ' Nothing from VB yields DateTime's default value, and that value is still sent.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ' SetWhere_Creat_DT_LessThan
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' Strictly-less counterpart. Calling it together with GreaterThan sends two separate
        ' criteria rather than one Between.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ' SetWhere_Creat_DT_IsNull
    Public Sub SetWhere_Creat_DT_IsNull()
        ' The null test carries the "DateTime" tag, with String.Empty only filling the value
        ' parameter.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Creat_DT_IsNotNull
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Not-null test on Creat_DT; no date argument is involved.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Mod_BY Statements"

    ' SetWhere_Mod_BY_Equals
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Rejects Nothing, "" and whitespace-only text, checking in that order so that Trim is
        ' never called on Nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Sends the untrimmed value for an exact match without the True flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Mod_BY_Contains
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True, added only after both blank guards pass.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Mod_BY_StartsWith
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Prefix test with True; the text is forwarded unchanged.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Mod_BY_EndsWith
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Suffix test with True; a single character such as "x" is enough to pass the guards.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Mod_BY_EqualsNoCase
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The same operator as the Equals form, with the True argument added.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Mod_BY
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Checks the value before the option code, so a blank value with any code, valid or not,
        ' adds nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' "C", "E" or "", "SW", "EW" and "ENC" are the only codes that add a criterion. A
            ' lower-case "c" is compared as a different string under binary comparison.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Reached only by "ENC", because the empty code is already handled by the "E"
                ' branch.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Mod_BY_IN_List
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list makes Count throw, and a list of zero items adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Mod_BY"
            c.op = DataqueryOps.InQuery
            ' The strings are stored in StaticInValues exactly as supplied.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Mod_BY_IsNull
    Public Sub SetWhere_Mod_BY_IsNull()
        ' Null test on Mod_BY with the "String" tag.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Mod_BY_IsNotNull
    Public Sub SetWhere_Mod_BY_IsNotNull()
        ' Not-null test on Mod_BY with the "String" tag.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Mod_DT Statements"

    ' SetWhere_Mod_DT_Equals
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Accepts text only when it survives both blank checks and IsDate. A value IsDate rejects
        ' is dropped silently rather than raising from CDate.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        ElseIf IsDate(value) Then
            ' CDate runs only after IsDate has approved the text, so this conversion is not
            ' reached with unparsable input. The full time of day is kept, and no truncation flag
            ' is set.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Mod_DT_Range
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards to the three-argument overload with TruncDateField = True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ' SetWhere_Mod_DT_Range
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Traced: (valid, valid) gives Between; (valid, "") gives an equals on the start; ("",
        ' valid) gives nothing, because a blank start ends the method before EndValue is tested.
        If String.IsNullOrEmpty(StartValue) Then
        ElseIf String.IsNullOrEmpty(StartValue.Trim) Then
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Between criterion holding both parsed dates, in the order the caller gave them.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = DataqueryOps.Between
            ' The flag passed in decides TruncDate; with the two-argument overload it is True.
            c.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Reached when StartValue parses and EndValue does not, including an EndValue of
            ' Nothing, for which IsDate is False.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ' Sets the "DateTime" tag explicitly for the single-date equals criterion.
            c.DataType = "DateTime"
        End If
    End Sub

    ' SetWhere_Mod_DT_DateTrunc
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' The usual three-step screen: Nothing or "", whitespace-only, then IsDate.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        ElseIf IsDate(value) Then
            ' Equals criterion with TruncDate forced to True and DataType set to "DateTime", the
            ' same fields the Range fallback sets when its flag is True.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ' SetWhere_Mod_DT_GreaterThan
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime parameter is sent directly. There is no blank test, because a DateTime
        ' cannot be empty text.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ' SetWhere_Mod_DT_LessThan
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' Less-than on Mod_DT using the value exactly as passed, time of day included.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ' SetWhere_Mod_DT_IsNull
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Null test tagged "DateTime"; the String.Empty operand is only a placeholder argument.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Mod_DT_IsNotNull
    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' Not-null test tagged "DateTime".
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Activ_YN Statements"

    ' SetWhere_Activ_YN_Equals
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' The Nothing check must precede Trim; whitespace-only and empty input both add nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match without the True flag; "N" is sent as the single character given.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Activ_YN_Contains
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True, following the same pattern as every other string column here.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Activ_YN_StartsWith
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True after both blank guards.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Activ_YN_EndsWith
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True after both blank guards.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Activ_YN_EqualsNoCase
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' _Equals plus True, the same call that the "ENC" code produces below.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Activ_YN
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Screens the value first; an empty value ends the method even when QueryOption is a valid
        ' code.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Only one branch can run. For ("Y","SW") the chain passes "C" and "E" and stops at
            ' the StartsWith call.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' The empty-string alternative here is shadowed by the earlier "E" branch, so this
                ' call happens only for "ENC".
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Activ_YN_IN_List
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' There is no Nothing guard before Count; zero entries leaves the query unchanged.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Activ_YN"
            c.op = DataqueryOps.InQuery
            ' Entries go into StaticInValues unconverted and unchecked.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Activ_YN_IsNull
    Public Sub SetWhere_Activ_YN_IsNull()
        ' Null test on Activ_YN; no input needed.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Activ_YN_IsNotNull
    Public Sub SetWhere_Activ_YN_IsNotNull()
        ' Not-null test on Activ_YN; no input needed.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_CreateName Statements"

    ' SetWhere_CreateName_Equals
    Public Sub SetWhere_CreateName_Equals(ByVal value As String)
        ' The two blank guards run in order, so Nothing never reaches Trim.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact test without the flag, forwarding the raw, untrimmed text.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_CreateName_Contains
    Public Sub SetWhere_CreateName_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True; a fragment is not padded or escaped by this method.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_CreateName_StartsWith
    Public Sub SetWhere_CreateName_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True, added only for non-blank text.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_CreateName_EndsWith
    Public Sub SetWhere_CreateName_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True, added only for non-blank text.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_CreateName_EqualsNoCase
    Public Sub SetWhere_CreateName_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The trailing True is the only change from SetWhere_CreateName_Equals.
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_CreateName
    Public Sub SetWhere_CreateName(ByVal value As String, ByVal QueryOption As String)
        ' A blank or whitespace-only value skips the whole option switch.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The same code table as the other option-driven setters: C, E or "", SW, EW and ENC.
            ' Unmatched codes add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" reaches this call; an empty code stops at the plain equals branch.
                m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_CreateName_IN_List
    Public Sub SetWhere_CreateName_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check; an empty list adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "CreateName"
            c.op = DataqueryOps.InQuery
            ' Names in the list are attached as given, including any that differ only by spacing.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_CreateName_IsNull
    Public Sub SetWhere_CreateName_IsNull()
        ' Null test on CreateName with String.Empty in the value slot.
        m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_CreateName_IsNotNull
    Public Sub SetWhere_CreateName_IsNotNull()
        ' Not-null test on CreateName with String.Empty in the value slot.
        m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_ModName Statements"

    ' SetWhere_ModName_Equals
    Public Sub SetWhere_ModName_Equals(ByVal value As String)
        ' Nothing or "" is caught first, then whitespace-only; nothing else about the text is
        ' checked.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Plain exact criterion with the raw value and no True flag.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_ModName_Contains
    Public Sub SetWhere_ModName_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True once the value passes both guards.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_ModName_StartsWith
    Public Sub SetWhere_ModName_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True, built from the untrimmed text.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_ModName_EndsWith
    Public Sub SetWhere_ModName_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True, built from the untrimmed text.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_ModName_EqualsNoCase
    Public Sub SetWhere_ModName_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True, identical to the "ENC" branch of SetWhere_ModName.
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_ModName
    Public Sub SetWhere_ModName(ByVal value As String, ByVal QueryOption As String)
        ' The value guards precede the option test, so a blank value never reaches the code
        ' switch.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exactly one criterion for a recognised code and none for anything else, such as
            ' "CONTAINS".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" reaches this branch, because "" is consumed by the "E" branch above.
                m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_ModName_IN_List
    Public Sub SetWhere_ModName_IN_List(ByVal values As List(Of String))
        ' Throws if values is Nothing and skips an empty list.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "ModName"
            c.op = DataqueryOps.InQuery
            ' StaticInValues takes the list without trimming its items.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_ModName_IsNull
    Public Sub SetWhere_ModName_IsNull()
        ' IsNULL criterion tagged "String".
        m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_ModName_IsNotNull
    Public Sub SetWhere_ModName_IsNotNull()
        ' IsNotNULL criterion tagged "String".
        m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Address_TX Statements"

    ' SetWhere_Address_TX_Equals
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' The same blank screening as the other text setters, with Nothing tested first to protect
        ' the Trim call.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The exact value, spacing included, goes to AddCriteria without the True flag.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Address_TX_Contains
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True; text such as "Suite" would be forwarded unchanged.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Address_TX_StartsWith
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True; leading spaces in value are kept.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Address_TX_EndsWith
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True; trailing spaces in value are kept.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Address_TX_EqualsNoCase
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' _Equals with True, the same arguments the "ENC" code sends.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Address_TX
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the method before the option code is examined.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Traced: ("Main","C") adds Contains with True, and ("Main","EW") adds EndsWith with
            ' True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" gets here; the "" check in this condition never succeeds, because "E"
                ' or "" matched earlier.
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Address_TX_IN_List
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))
        ' Requires a non-Nothing list; zero items adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Address_TX"
            c.op = DataqueryOps.InQuery
            ' The list is attached as-is, and no DataType is set for the IN test.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Address_TX_IsNull
    Public Sub SetWhere_Address_TX_IsNull()
        ' Null test on Address_TX.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Address_TX_IsNotNull
    Public Sub SetWhere_Address_TX_IsNotNull()
        ' Not-null test on Address_TX.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_City_TX Statements"

    ' SetWhere_City_TX_Equals
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        ' Two guards: Nothing or "" first, then whitespace-only. Any other text passes.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match using the untrimmed value and no True flag.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_City_TX_Contains
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True; one character is enough to pass the guards.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_City_TX_StartsWith
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True for non-blank input.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_City_TX_EndsWith
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True for non-blank input.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_City_TX_EqualsNoCase
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Only the extra True separates this from SetWhere_City_TX_Equals.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_City_TX
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guards come first and do not depend on QueryOption.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Maps C, E or "", SW, EW and ENC to one AddCriteria call each; other codes fall
            ' through without a criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Effectively the "ENC" case only, since an empty code was already sent to plain
                ' equals.
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_City_TX_IN_List
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty one adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "City_TX"
            c.op = DataqueryOps.InQuery
            ' City names in the list are stored unaltered in StaticInValues.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_City_TX_IsNull
    Public Sub SetWhere_City_TX_IsNull()
        ' Null test on City_TX.
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_City_TX_IsNotNull
    Public Sub SetWhere_City_TX_IsNotNull()
        ' Not-null test on City_TX.
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_State_TX Statements"

    ' SetWhere_State_TX_Equals
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        ' Nothing is checked before Trim is called, and whitespace-only text is rejected next.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match with no flag; a two-letter code such as "OR" is sent exactly as typed.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_State_TX_Contains
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the raw text.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_State_TX_StartsWith
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw text.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_State_TX_EndsWith
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw text.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_State_TX_EqualsNoCase
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals plus True, matching the "ENC" branch of the option-driven method.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_State_TX
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the method before any code is tested.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The first matching code wins and at most one AddCriteria call is made.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Reached for "ENC" only.
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_State_TX_IN_List
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))
        ' Count is read unguarded, so the list must not be Nothing; an empty list is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "State_TX"
            c.op = DataqueryOps.InQuery
            ' StaticInValues receives the state list without checks.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_State_TX_IsNull
    Public Sub SetWhere_State_TX_IsNull()
        ' Null test on State_TX with no operand.
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_State_TX_IsNotNull
    Public Sub SetWhere_State_TX_IsNotNull()
        ' Not-null test on State_TX with no operand.
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Zip_TX Statements"

    ' SetWhere_Zip_TX_Equals
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        ' Screens out Nothing, "" and whitespace-only text. Numeric-looking text is still handled
        ' as a string here.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The value stays a string with the "String" tag, so "01234" keeps its leading zero
            ' when passed to AddCriteria.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Zip_TX_Contains
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the untrimmed text.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Zip_TX_StartsWith
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True, for example for a leading group of digits typed by the
            ' user.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Zip_TX_EndsWith
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the untrimmed text.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Zip_TX_EqualsNoCase
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' _Equals with the True flag.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Zip_TX
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        ' Blank values are rejected before the code switch runs.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Same five-way code table; a code outside it adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' The "" alternative is unreachable here because of the earlier "E" branch; "ENC"
                ' is the live case.
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Zip_TX_IN_List
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))
        ' The method throws on a Nothing list and skips an empty one.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Zip_TX"
            c.op = DataqueryOps.InQuery
            ' Entries stay strings in StaticInValues, with no numeric conversion.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Zip_TX_IsNull
    Public Sub SetWhere_Zip_TX_IsNull()
        ' Null test on Zip_TX.
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Zip_TX_IsNotNull
    Public Sub SetWhere_Zip_TX_IsNotNull()
        ' Not-null test on Zip_TX.
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Country_TX Statements"

    ' SetWhere_Country_TX_Equals
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        ' The Nothing test comes first so that Trim is safe, and whitespace-only text is rejected
        ' next.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match with the raw text and no True flag.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Country_TX_Contains
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True after the blank guards.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Country_TX_StartsWith
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True after the blank guards.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Country_TX_EndsWith
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True after the blank guards.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Country_TX_EqualsNoCase
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True; the operator is the same as the plain Equals form.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Country_TX
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)
        ' Nothing is added for a blank value whatever QueryOption holds.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Each recognised code produces the same call as the matching single-operator method
            ' above.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" triggers this call.
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Country_TX_IN_List
    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Country_TX"
            c.op = DataqueryOps.InQuery
            ' The list of countries becomes StaticInValues without conversion.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Country_TX_IsNull
    Public Sub SetWhere_Country_TX_IsNull()
        ' Null test on Country_TX.
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Country_TX_IsNotNull
    Public Sub SetWhere_Country_TX_IsNotNull()
        ' Not-null test on Country_TX.
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Ref_Address_CD Statements"

    ' SetWhere_Ref_Address_CD_Equals
    Public Sub SetWhere_Ref_Address_CD_Equals(ByVal value As String)
        ' A column whose values are held as text; the same two blank guards apply, with Nothing
        ' tested before Trim.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match; the code is sent as a string even if it looks numeric.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Ref_Address_CD_Contains
    Public Sub SetWhere_Ref_Address_CD_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the raw code text.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Ref_Address_CD_StartsWith
    Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw code text.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Ref_Address_CD_EndsWith
    Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw code text.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Ref_Address_CD_EqualsNoCase
    Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True, as the "ENC" option also produces.
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Ref_Address_CD
    Public Sub SetWhere_Ref_Address_CD(ByVal value As String, ByVal QueryOption As String)
        ' Blank values stop here, before QueryOption is read.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' One branch at most runs; an unknown code ends the method without a criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Live only for "ENC"; an empty code never reaches here.
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Ref_Address_CD_IN_List
    Public Sub SetWhere_Ref_Address_CD_IN_List(ByVal values As List(Of String))
        ' Count requires a non-Nothing list; zero items adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Ref_Address_CD"
            c.op = DataqueryOps.InQuery
            ' The codes are attached exactly as given in the list.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Ref_Address_CD_IsNull
    Public Sub SetWhere_Ref_Address_CD_IsNull()
        ' Null test on Ref_Address_CD.
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Ref_Address_CD_IsNotNull
    Public Sub SetWhere_Ref_Address_CD_IsNotNull()
        ' Not-null test on Ref_Address_CD.
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Home_Phone Statements"

    ' SetWhere_Home_Phone_Equals
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
        ' Standard blank screening: Nothing or "" first, then whitespace-only. The number format
        ' is not checked.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match on the text as typed, so differently punctuated forms of one number are
            ' different strings.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Home_Phone_Contains
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True; a digit fragment is forwarded as text.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Home_Phone_StartsWith
    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True, forwarded as text.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Home_Phone_EndsWith
    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True; the last few digits could be supplied this way.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Home_Phone_EqualsNoCase
    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True, otherwise identical to the plain Equals form.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Home_Phone
    Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value skips the option switch entirely.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Follows the shared code table: C, E or "", SW, EW, ENC.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Runs only for "ENC".
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Home_Phone_IN_List
    Public Sub SetWhere_Home_Phone_IN_List(ByVal values As List(Of String))
        ' The list must exist; an empty list leaves the query unchanged.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Home_Phone"
            c.op = DataqueryOps.InQuery
            ' Numbers in the list are kept as strings in StaticInValues.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Home_Phone_IsNull
    Public Sub SetWhere_Home_Phone_IsNull()
        ' Null test on Home_Phone.
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Home_Phone_IsNotNull
    Public Sub SetWhere_Home_Phone_IsNotNull()
        ' Not-null test on Home_Phone.
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Cell_Phone Statements"

    ' SetWhere_Cell_Phone_Equals
    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
        ' Nothing is tested before Trim is called, then whitespace-only text; format is not
        ' validated.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact string match with no True flag.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Cell_Phone_Contains
    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the untrimmed text.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Cell_Phone_StartsWith
    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the untrimmed text.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Cell_Phone_EndsWith
    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the untrimmed text.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Cell_Phone_EqualsNoCase
    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' _Equals with True, same as the ENC branch.
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Cell_Phone
    Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)
        ' The guards on value precede any use of QueryOption.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' At most one AddCriteria call, selected by the first matching code.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only the "ENC" code reaches this call.
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Cell_Phone_IN_List
    Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws and an empty list is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Cell_Phone"
            c.op = DataqueryOps.InQuery
            ' Entries are stored unchanged.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Cell_Phone_IsNull
    Public Sub SetWhere_Cell_Phone_IsNull()
        ' Null test on Cell_Phone.
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Cell_Phone_IsNotNull
    Public Sub SetWhere_Cell_Phone_IsNotNull()
        ' Not-null test on Cell_Phone.
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Fax_Phone Statements"

    ' SetWhere_Fax_Phone_Equals
    Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)
        ' Two blank guards in safe order; the content of the text is otherwise unchecked.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match on the raw string without the flag.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Fax_Phone_Contains
    Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True once the value is non-blank.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Fax_Phone_StartsWith
    Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True once the value is non-blank.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Fax_Phone_EndsWith
    Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True once the value is non-blank.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Fax_Phone_EqualsNoCase
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True, matching the option-driven "ENC" case.
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Fax_Phone
    Public Sub SetWhere_Fax_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value leaves the query unchanged regardless of the code.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Code table as elsewhere; codes outside it add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' "ENC" only; the empty code was already taken by plain equals.
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Fax_Phone_IN_List
    Public Sub SetWhere_Fax_Phone_IN_List(ByVal values As List(Of String))
        ' Count on a Nothing list throws; an empty list adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Fax_Phone"
            c.op = DataqueryOps.InQuery
            ' List entries become StaticInValues unmodified.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Fax_Phone_IsNull
    Public Sub SetWhere_Fax_Phone_IsNull()
        ' Null test on Fax_Phone.
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Fax_Phone_IsNotNull
    Public Sub SetWhere_Fax_Phone_IsNotNull()
        ' Not-null test on Fax_Phone.
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Email_TX Statements"

    ' SetWhere_Email_TX_Equals
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        ' The usual blank screening; no address format is checked.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match on the text as supplied, with no True flag, so any case or spacing in
            ' the input is forwarded unchanged.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Email_TX_Contains
    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True; a domain fragment, for example, is sent unchanged.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Email_TX_StartsWith
    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw text.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Email_TX_EndsWith
    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw text.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Email_TX_EqualsNoCase
    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The form to use when the equals test needs the True flag that plain Equals omits.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Email_TX
    Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
        ' Value guards first; a whitespace-only address adds nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Chooses one operator from the code; an unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Reached for "ENC" alone.
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Email_TX_IN_List
    Public Sub SetWhere_Email_TX_IN_List(ByVal values As List(Of String))
        ' values must be non-Nothing; an empty list is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Email_TX"
            c.op = DataqueryOps.InQuery
            ' Addresses in the list are stored without trimming.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Email_TX_IsNull
    Public Sub SetWhere_Email_TX_IsNull()
        ' Null test on Email_TX.
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Email_TX_IsNotNull
    Public Sub SetWhere_Email_TX_IsNotNull()
        ' Not-null test on Email_TX.
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Web_TX Statements"

    ' SetWhere_Web_TX_Equals
    Public Sub SetWhere_Web_TX_Equals(ByVal value As String)
        ' Nothing or "" is rejected first, then whitespace-only text.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match with no flag, using the raw text.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Web_TX_Contains
    Public Sub SetWhere_Web_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the raw text.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Web_TX_StartsWith
    Public Sub SetWhere_Web_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw text.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Web_TX_EndsWith
    Public Sub SetWhere_Web_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw text.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Web_TX_EqualsNoCase
    Public Sub SetWhere_Web_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True; the operator is unchanged from the plain form.
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Web_TX
    Public Sub SetWhere_Web_TX(ByVal value As String, ByVal QueryOption As String)
        ' Blank values stop before the code switch.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Shared code table; the first match issues the only AddCriteria call.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Runs only when QueryOption is "ENC".
                m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Web_TX_IN_List
    Public Sub SetWhere_Web_TX_IN_List(ByVal values As List(Of String))
        ' The list must not be Nothing; zero entries adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Web_TX"
            c.op = DataqueryOps.InQuery
            ' Entries are attached as given.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Web_TX_IsNull
    Public Sub SetWhere_Web_TX_IsNull()
        ' Null test on Web_TX.
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Web_TX_IsNotNull
    Public Sub SetWhere_Web_TX_IsNotNull()
        ' Not-null test on Web_TX.
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Mfg_Type_CD Statements"

    ' SetWhere_Mfg_Type_CD_Equals
    Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
        ' Numeric column screening: blank, whitespace-only, non-numeric and zero values all add
        ' nothing. "2" passes and "0" does not, because CDbl("0") equals 0.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        ElseIf CDbl(value) = 0 Then
        Else
            ' Converted with CDec before sending, so the criterion holds a Decimal; a value past
            ' the Decimal range makes CDec throw OverflowException even though IsNumeric accepted
            ' it.
            m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Mfg_Type_CD_GreaterThan
    Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
        ' No zero check in this form, so "0" adds a greater-than-zero test.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        Else
            ' Passes the unconverted string with the "Decimal" tag, unlike the Equals form, which
            ' sends CDec(value).
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' SetWhere_Mfg_Type_CD_IN_List
    Public Sub SetWhere_Mfg_Type_CD_IN_List(ByVal values As List(Of String))
        ' Reads Count without a Nothing check; an empty list adds nothing, and entries are not
        ' checked for being numeric.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Mfg_Type_CD"
            c.op = DataqueryOps.InQuery
            ' Codes stay strings inside StaticInValues even though the other criteria on this
            ' column use the "Decimal" tag.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Mfg_Type_CD_IsNull
    Public Sub SetWhere_Mfg_Type_CD_IsNull()
        ' Null test tagged "Decimal"; String.Empty is only the value parameter's filler.
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Mfg_Type_CD_IsNotNull
    Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
        ' Not-null test tagged "Decimal".
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Name_TX Statements"

    ' SetWhere_Name_TX_Equals
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Two blank guards, with Nothing first so that Trim is not called on it.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match on the untrimmed text, without the True flag.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Name_TX_Contains
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True after both guards pass.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Name_TX_StartsWith
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True after both guards pass.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Name_TX_EndsWith
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True after both guards pass.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Name_TX_EqualsNoCase
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The trailing True is the sole difference from SetWhere_Name_TX_Equals.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Name_TX
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing whatever QueryOption holds.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Code table: C, E or "", SW, EW, ENC; any other code ends the method with no
            ' criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" arrives here, because "" was handled by the "E" test.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Name_TX_IN_List
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Name_TX"
            c.op = DataqueryOps.InQuery
            ' Names are stored in StaticInValues as given.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Name_TX_IsNull
    Public Sub SetWhere_Name_TX_IsNull()
        ' Null test on Name_TX.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Name_TX_IsNotNull
    Public Sub SetWhere_Name_TX_IsNotNull()
        ' Not-null test on Name_TX.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Default_Terms_ID Statements"

    ' SetWhere_Default_Terms_ID_Equals
    Public Sub SetWhere_Default_Terms_ID_Equals(ByVal value As String)
        ' Same numeric screen as the other ID columns: "5" adds 5D, "-1" adds -1D, and "0", "  "
        ' and "x5" add nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        ElseIf CDbl(value) = 0 Then
        Else
            ' CDec gives AddCriteria a Decimal. Parsing uses the current culture, so the decimal
            ' separator expected depends on that setting.
            m_DataQuery.AddCriteria("Default_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Default_Terms_ID_GreaterThan
    Public Sub SetWhere_Default_Terms_ID_GreaterThan(ByVal value As String)
        ' Accepts zero and negatives, since only the blank and IsNumeric checks apply.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        Else
            ' The raw string is forwarded with the "Decimal" tag rather than a converted number.
            m_DataQuery.AddCriteria("Default_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' SetWhere_Default_Terms_ID_IN_List
    Public Sub SetWhere_Default_Terms_ID_IN_List(ByVal values As List(Of String))
        ' The method throws on a Nothing list, skips an empty one, and does not check that entries
        ' are numeric.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Default_Terms_ID"
            c.op = DataqueryOps.InQuery
            ' The ID strings are kept as strings in StaticInValues.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Default_Terms_ID_IsNull
    Public Sub SetWhere_Default_Terms_ID_IsNull()
        ' Null test tagged "Decimal".
        m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Default_Terms_ID_IsNotNull
    Public Sub SetWhere_Default_Terms_ID_IsNotNull()
        ' Not-null test tagged "Decimal".
        m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Address_ID Statements"

    ' SetWhere_Address_ID_Equals
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
        ' Numeric screen: a value must be non-blank, numeric and non-zero to add a criterion, so
        ' "0.0" is dropped.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        ElseIf CDbl(value) = 0 Then
        Else
            ' Sends CDec(value); oversized input such as "1E30" passes IsNumeric but throws in
            ' CDec.
            m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Address_ID_GreaterThan
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
        ' Zero is allowed here, because this form has no CDbl test.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        Else
            ' The text is passed unconverted beside the "Decimal" tag.
            m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' SetWhere_Address_ID_IN_List
    Public Sub SetWhere_Address_ID_IN_List(ByVal values As List(Of String))
        ' Count needs a real list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Address_ID"
            c.op = DataqueryOps.InQuery
            ' Entries are attached as strings without conversion.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Address_ID_IsNull
    Public Sub SetWhere_Address_ID_IsNull()
        ' Null test on Address_ID.
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Address_ID_IsNotNull
    Public Sub SetWhere_Address_ID_IsNotNull()
        ' Not-null test on Address_ID.
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Vendor_Account_TX Statements"

    ' SetWhere_Vendor_Account_TX_Equals
    Public Sub SetWhere_Vendor_Account_TX_Equals(ByVal value As String)
        ' Blank screening only; an account number is treated as text, so leading zeros survive.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match on the raw text with no True flag.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Vendor_Account_TX_Contains
    Public Sub SetWhere_Vendor_Account_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the raw text.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Vendor_Account_TX_StartsWith
    Public Sub SetWhere_Vendor_Account_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw text.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Vendor_Account_TX_EndsWith
    Public Sub SetWhere_Vendor_Account_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw text.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Vendor_Account_TX_EqualsNoCase
    Public Sub SetWhere_Vendor_Account_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' _Equals with True, as the ENC option also sends.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Vendor_Account_TX
    Public Sub SetWhere_Vendor_Account_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before the code; a blank value adds nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' One branch per recognised code; others add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Vendor_Account_TX_IN_List
    Public Sub SetWhere_Vendor_Account_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws and an empty list is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Vendor_Account_TX"
            c.op = DataqueryOps.InQuery
            ' Account strings are attached unchanged.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Vendor_Account_TX_IsNull
    Public Sub SetWhere_Vendor_Account_TX_IsNull()
        ' Null test on Vendor_Account_TX.
        m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Vendor_Account_TX_IsNotNull
    Public Sub SetWhere_Vendor_Account_TX_IsNotNull()
        ' Not-null test on Vendor_Account_TX.
        m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Accounting_Link_ID Statements"

    ' SetWhere_Accounting_Link_ID_Equals
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' Despite the _ID suffix, this column is handled as text: there is no IsNumeric or zero
        ' check, and "0" passes.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Sent with the "String" tag, so "007" and "7" stay different values.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Accounting_Link_ID_Contains
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the raw text.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Accounting_Link_ID_StartsWith
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw text.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Accounting_Link_ID_EndsWith
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw text.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Accounting_Link_ID_EqualsNoCase
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with the True flag.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Accounting_Link_ID
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the method before the code is read.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Shared code table; an unrecognised code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Executes only for "ENC".
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Accounting_Link_ID_IN_List
    Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As List(Of String))
        ' The list must not be Nothing; an empty one is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Accounting_Link_ID"
            c.op = DataqueryOps.InQuery
            ' Link values are stored as strings.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Accounting_Link_ID_IsNull
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        ' Null test tagged "String".
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Accounting_Link_ID_IsNotNull
    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        ' Not-null test tagged "String".
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Last_Sync_DT Statements"

    ' SetWhere_Last_Sync_DT_Equals
    Public Sub SetWhere_Last_Sync_DT_Equals(ByVal value As String)
        ' Rejects Nothing, blank and unparsable text in that order; only IsDate-approved text
        ' reaches CDate.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        ElseIf IsDate(value) Then
            ' The full parsed DateTime is sent without truncation, so a date-only string compares
            ' as midnight.
            m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Last_Sync_DT_Range
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Two-argument form forwarding TruncDateField = True.
        SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
    End Sub

    ' SetWhere_Last_Sync_DT_Range
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Start blank gives nothing; start and end both dates give Between; start a date with end
        ' missing or unparsable gives an equals on the start.
        If String.IsNullOrEmpty(StartValue) Then
        ElseIf String.IsNullOrEmpty(StartValue.Trim) Then
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Between criterion with both dates; their order is not checked or swapped.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Last_Sync_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = DataqueryOps.Between
            ' The caller's flag sets TruncDate, and DataType is left unassigned in this branch.
            c.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Single-date fallback: equals on StartValue using the same flag.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Last_Sync_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ' Explicit "DateTime" type tag for the fallback criterion.
            c.DataType = "DateTime"
        End If
    End Sub

    ' SetWhere_Last_Sync_DT_DateTrunc
    Public Sub SetWhere_Last_Sync_DT_DateTrunc(ByVal value As String)
        ' Screens the text before building the criterion; unparsable text adds nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        ElseIf IsDate(value) Then
            ' Equals criterion with TruncDate fixed to True and the "DateTime" tag.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Last_Sync_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ' SetWhere_Last_Sync_DT_GreaterThan
    Public Sub SetWhere_Last_Sync_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime goes straight to AddCriteria with no validation.
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ' SetWhere_Last_Sync_DT_LessThan
    Public Sub SetWhere_Last_Sync_DT_LessThan(ByVal value As DateTime)
        ' Less-than test with the exact DateTime supplied.
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ' SetWhere_Last_Sync_DT_IsNull
    Public Sub SetWhere_Last_Sync_DT_IsNull()
        ' Null test tagged "DateTime".
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Last_Sync_DT_IsNotNull
    Public Sub SetWhere_Last_Sync_DT_IsNotNull()
        ' Not-null test tagged "DateTime".
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Import_Username_TX Statements"

    ' SetWhere_Import_Username_TX_Equals
    Public Sub SetWhere_Import_Username_TX_Equals(ByVal value As String)
        ' Two blank guards, in the order that keeps Trim off Nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match without the True flag on the raw text.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Import_Username_TX_Contains
    Public Sub SetWhere_Import_Username_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the raw text.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Import_Username_TX_StartsWith
    Public Sub SetWhere_Import_Username_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw text.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Import_Username_TX_EndsWith
    Public Sub SetWhere_Import_Username_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw text.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Import_Username_TX_EqualsNoCase
    Public Sub SetWhere_Import_Username_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True.
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Import_Username_TX
    Public Sub SetWhere_Import_Username_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever code is passed.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' One AddCriteria call for a recognised code, none otherwise.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Reached only for "ENC".
                m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Import_Username_TX_IN_List
    Public Sub SetWhere_Import_Username_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Import_Username_TX"
            c.op = DataqueryOps.InQuery
            ' Entries are attached unchanged.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Import_Username_TX_IsNull
    Public Sub SetWhere_Import_Username_TX_IsNull()
        ' Null test on Import_Username_TX.
        m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Import_Username_TX_IsNotNull
    Public Sub SetWhere_Import_Username_TX_IsNotNull()
        ' Not-null test on Import_Username_TX.
        m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Import_Password_TX Statements"

    ' SetWhere_Import_Password_TX_Equals
    Public Sub SetWhere_Import_Password_TX_Equals(ByVal value As String)
        ' Handled like every other text column: Nothing, "" or whitespace-only adds nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' The text is passed to AddCriteria unchanged, with the "String" tag and no True flag.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Import_Password_TX_Contains
    Public Sub SetWhere_Import_Password_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True on the raw text.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Import_Password_TX_StartsWith
    Public Sub SetWhere_Import_Password_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True on the raw text.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Import_Password_TX_EndsWith
    Public Sub SetWhere_Import_Password_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True on the raw text.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Import_Password_TX_EqualsNoCase
    Public Sub SetWhere_Import_Password_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True.
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Import_Password_TX
    Public Sub SetWhere_Import_Password_TX(ByVal value As String, ByVal QueryOption As String)
        ' Value guards first; the code is ignored for a blank value.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Shared code table; the first match decides the single call.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" reaches this call.
                m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Import_Password_TX_IN_List
    Public Sub SetWhere_Import_Password_TX_IN_List(ByVal values As List(Of String))
        ' The list must exist; an empty one is skipped.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Import_Password_TX"
            c.op = DataqueryOps.InQuery
            ' Entries are attached as given.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Import_Password_TX_IsNull
    Public Sub SetWhere_Import_Password_TX_IsNull()
        ' Null test on Import_Password_TX.
        m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Import_Password_TX_IsNotNull
    Public Sub SetWhere_Import_Password_TX_IsNotNull()
        ' Not-null test on Import_Password_TX.
        m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Import_Code_TX Statements"

    ' SetWhere_Import_Code_TX_Equals
    Public Sub SetWhere_Import_Code_TX_Equals(ByVal value As String)
        ' Blank screening only; numeric-looking codes remain text.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Exact match with the raw text and the "String" tag.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Import_Code_TX_Contains
    Public Sub SetWhere_Import_Code_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Contains with True after the guards.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ' SetWhere_Import_Code_TX_StartsWith
    Public Sub SetWhere_Import_Code_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Starts-with test with True after the guards.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ' SetWhere_Import_Code_TX_EndsWith
    Public Sub SetWhere_Import_Code_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Ends-with test with True after the guards.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' SetWhere_Import_Code_TX_EqualsNoCase
    Public Sub SetWhere_Import_Code_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' Equals with True, matching the ENC branch.
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ' SetWhere_Import_Code_TX
    Public Sub SetWhere_Import_Code_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value stops the method before the option check.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim) Then
        Else
            ' One criterion per recognised code; an unknown code adds none.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Only "ENC" gets this far.
                m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' SetWhere_Import_Code_TX_IN_List
    Public Sub SetWhere_Import_Code_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Import_Code_TX"
            c.op = DataqueryOps.InQuery
            ' Codes are stored as strings.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Import_Code_TX_IsNull
    Public Sub SetWhere_Import_Code_TX_IsNull()
        ' Null test on Import_Code_TX.
        m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Import_Code_TX_IsNotNull
    Public Sub SetWhere_Import_Code_TX_IsNotNull()
        ' Not-null test on Import_Code_TX.
        m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "HQVendorQueryHelper SetWhere_Default_PayTo_Vendor_ID Statements"

    ' SetWhere_Default_PayTo_Vendor_ID_Equals
    Public Sub SetWhere_Default_PayTo_Vendor_ID_Equals(ByVal value As String)
        ' Numeric screen as for Vendor_ID: "9" adds 9D, while "0", blank text and non-numbers add
        ' nothing.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        ElseIf CDbl(value) = 0 Then
        Else
            ' CDec converts the approved text; a value IsNumeric accepts but Decimal cannot hold,
            ' such as "1E30", throws OverflowException here.
            m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' SetWhere_Default_PayTo_Vendor_ID_GreaterThan
    Public Sub SetWhere_Default_PayTo_Vendor_ID_GreaterThan(ByVal value As String)
        ' Only the blank and IsNumeric checks apply, so "0" and negative values are accepted.
        If String.IsNullOrEmpty(value) Then
        ElseIf String.IsNullOrEmpty(value.Trim()) Then
        ElseIf IsNumeric(value) = False Then
        Else
            ' Forwards the string itself, not a Decimal, with the "Decimal" tag.
            m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' SetWhere_Default_PayTo_Vendor_ID_IN_List
    Public Sub SetWhere_Default_PayTo_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' Throws on a Nothing list, ignores an empty one, and does not check entries for being
        ' numeric.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Default_PayTo_Vendor_ID"
            c.op = DataqueryOps.InQuery
            ' The ID strings go into StaticInValues unconverted.
            c.StaticInValues = values
        End If
    End Sub

    ' SetWhere_Default_PayTo_Vendor_ID_IsNull
    Public Sub SetWhere_Default_PayTo_Vendor_ID_IsNull()
        ' Null test tagged "Decimal"; String.Empty only fills the value parameter.
        m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    ' SetWhere_Default_PayTo_Vendor_ID_IsNotNull
    Public Sub SetWhere_Default_PayTo_Vendor_ID_IsNotNull()
        ' Not-null test tagged "Decimal", the last criterion setter in the class.
        m_DataQuery.AddCriteria("Default_PayTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region


End Class
