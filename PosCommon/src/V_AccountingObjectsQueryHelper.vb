' Turns caller-supplied filter values into query criteria for the columns Account_ID,
' Accounting_Dept_ID, Accounting_Dept_Name_TX, Link_TX, Name_TX and Ref_CD, all on the query
' object inherited from BaseQueryHelper. Each column gets the same family of setters: equality and
' comparison filters guarded against blank input, a list filter, null and not-null tests and, for
' text columns, an option-driven dispatcher. Every call adds to the shared m_DataQuery and none
' removes, so several setters called in a row stack their criteria on one query. A blank or
' unusable value makes a guarded setter return without adding anything, so callers can pass raw
' form input and leave out unset fields.
Imports GalriVik

''' <summary>
''' Holds no state of its own; all criteria go to the m_DataQuery or DataQuery members that
''' BaseQueryHelper provides.
''' </summary>
Public Class V_AccountingObjectsQueryHelper
    Inherits BaseQueryHelper

    Public Sub SetWhere_Account_ID_Equals(ByVal value As String)
        ' The OrElse chain short-circuits, so the numeric comparison with 0 is only reached once
        ' IsNumeric has passed and cannot fail on text. Under loose typing "0.00" compares equal
        ' to 0 and is skipped like a blank, while "12" goes on and becomes 12D.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse value = 0 Then Return
        ' Only the emptiness test uses the trimmed text; CDec converts the original string.
        m_DataQuery.AddCriteria("Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, a zero value is accepted here, so "0" adds an Account_ID &gt; 0
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Account_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
        ' The string is passed as given without CDec, with "Decimal" as the declared type.
        m_DataQuery.AddCriteria("Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count rather than being skipped, and an empty list adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Account_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            ' The criterion comes from NewQueryCriteria on the DataQuery property, not from
            ' AddCriteria, and is then filled with the column, the In operator and the caller's
            ' own list object.
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Account_ID"
            criteria.Op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no argument; String.Empty fills the value slot because IsNull compares against no
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guard as the Account_ID setter: Nothing, blank, non-numeric or zero input adds nothing;
    ''' otherwise the text is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse value = 0 Then Return
        m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero passes this guard, and the raw string is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same pattern as the other list setters: an empty list is ignored, and the caller's list is
    ''' attached to a criterion from NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Accounting_Dept_ID"
            criteria.Op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an unconditional IS NULL test on the department id; no guard is needed since there is
    ''' no input.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text setters check only for Nothing or whitespace-only input; there is no numeric or zero
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_Equals(ByVal value As String)
        ' "  abc " passes the check and is sent with its spaces intact, because Trim is used only
        ' for the test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Plain equality is the one text operator sent without the trailing True argument.
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the last AddCriteria
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from the Equals setter above only in the trailing True.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' The two-letter codes pick the operator: C contains, E equals, SW starts with, EW ends with,
    ''' ENC equals with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Cases are tested in order and the first match wins; any code not listed, such as
        ' lowercase "c", adds nothing.
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            ' A QueryOption of String.Empty, or Nothing (which VB compares equal to ""), stops
            ' here and gets plain equality.
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ' The String.Empty in this case is never reached because the E case already matched
            ' it, so only "ENC" selects this branch.
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' The name list goes in as strings, the same as for the numeric id lists.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Accounting_Dept_Name_TX"
            criteria.Op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Ignores any value and tests only for a missing department name.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Link_TX has the same five text setters, the same dispatcher and the same list and null
    ''' setters as the department name.
    ''' </summary>
    Public Sub SetWhere_Link_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Link_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Link_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Link_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Link_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' With QueryOption "SW" and value "ab", one StartsWith criterion on Link_TX is added with the
    ''' trailing True; with "" it becomes plain equality on "ab".
    ''' </summary>
    Public Sub SetWhere_Link_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Link_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' An empty list leaves the query unchanged rather than adding an In test that matches nothing.
    ''' </summary>
    Public Sub SetWhere_Link_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Link_TX"
            criteria.Op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Link_TX_IsNull()
        m_DataQuery.AddCriteria("Link_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Link_TX_IsNotNull()
        m_DataQuery.AddCriteria("Link_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Name_TX follows the same guarded text pattern; whitespace-only names are treated as not
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' As in the other dispatchers, an empty option means plain equality and an unknown option is
    ''' silently ignored.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' The caller's list object is stored on the criterion as it is.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Name_TX"
            criteria.Op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_CD is handled as text, so numeric-looking codes such as "007" are compared as strings
    ''' and keep their leading zeros.
    ''' </summary>
    Public Sub SetWhere_Ref_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Ref_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ref_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ref_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ref_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' A code is matched exactly and case-sensitively by Select Case, so "sw" falls through and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Ref_CD", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the other list setters: the Ref_CD list goes onto a criterion created
    ''' through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_CD_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_CD"
            criteria.Op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds another criterion, so calling this twice adds two identical IS NULL tests.
    ''' </summary>
    Public Sub SetWhere_Ref_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Calling this together with the IsNull setter adds both criteria to the same query.
    ''' </summary>
    Public Sub SetWhere_Ref_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
