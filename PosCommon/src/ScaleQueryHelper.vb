' Turns filter requests on scale records into criteria on the query object inherited from
' BaseQueryHelper, with one family of SetWhere methods for each column. Each call appends at most
' one criterion and returns nothing, so a caller builds a filter by calling several setters in
' turn; nothing here clears or replaces earlier criteria. String inputs that are Nothing, empty or
' whitespace-only are ignored rather than raising an error, and text that fails IsNumeric or
' IsDate is dropped the same way. Text columns get equality, flagged equality, contains,
' starts-with, ends-with and list operators; numeric columns get equality, greater-than and lists;
' the two date columns get equality, ranges, truncated equality and open bounds.
Imports GalriVik

''' <summary>
''' All state lives in the inherited query. Most setters call AddCriteria on m_DataQuery, while the
''' IN_List setters reach it through the base class's DataQuery property. Because every setter only
''' appends, calling two setters on one column, such as SetWhere_Name_TX_Equals and then
''' SetWhere_Name_TX_Contains, leaves two separate criteria on that column, and the query object
''' decides how they combine.
''' </summary>
Public Class ScaleQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an equality test on Scale_ID only when the text is non-blank, passes IsNumeric and is
    ''' not zero. So "0", "0.00" and "   " all leave the filter unchanged, and zero acts as "no
    ''' filter". A number beyond Decimal's range, such as "1E30", passes both checks because they
    ''' work in Double, and then makes CDec throw an OverflowException.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' The value is stored as the Decimal from CDec, so "12" and "12.0" give the same
                ' criterion; the GreaterThan setter below hands over the raw text instead.
                m_DataQuery.AddCriteria("Scale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, this one accepts zero, so "0" adds Scale_ID greater than "0". The
    ''' string goes to AddCriteria with the "Decimal" type name, untrimmed and unconverted.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Scale_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws a NullReferenceException at values.Count, and an empty list adds no
    ''' criterion. Items are not trimmed or checked with IsNumeric, and zero is allowed, so a list
    ''' holding "0" is how a caller matches the zero Scale_ID that the Equals setter refuses.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Builds the IN criterion by setting properties on the object that NewQueryCriteria
            ' returns rather than by calling AddCriteria. It assigns no DataType, unlike the
            ' single-value setters, which pass "Decimal".
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Scale_ID"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so every call adds a criterion. String.Empty only fills the value slot,
    ''' because the IsNull operator has no operand to compare against.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_IsNull()
        m_DataQuery.AddCriteria("Scale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Blankness is tested on a trimmed copy, but the untrimmed value is stored, so " A1 " is
    ''' matched with its spaces while "   " is ignored. No trailing flag is passed, and that is the
    ''' only thing that separates this method from SetWhere_Name_TX_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Every pattern operator (Contains, StartsWith, EndsWith) passes the trailing True to
    ''' AddCriteria, and so does EqualsNoCase; plain Equals does not.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is passed as typed. Any characters in it are handed on unchanged, and this
            ' method does no escaping of its own.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_Name_TX_Equals except for the trailing True argument, so any
    ''' difference in results comes from how the query object treats that flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code onto one of the single-value Name_TX operators: "C" gives contains,
    ''' "E" or empty gives equals without the flag, "SW" gives starts-with, "EW" gives ends-with and
    ''' "ENC" gives equals with the flag. Any other code, for example "X", adds nothing, and a blank
    ''' value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' VB's = operator treats a Nothing string as equal to String.Empty, so a
                ' QueryOption of Nothing also lands in this plain-equality branch.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' An empty QueryOption has already matched the "E" branch above, so this branch is
                ' reached only for "ENC".
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same contract as SetWhere_Scale_ID_IN_List: a Nothing list throws, an empty list adds
    ''' nothing, and the strings go in as given, with no change to case or surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Name_TX"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test unconditionally. Calling it together with a value setter on Name_TX puts
    ''' both criteria side by side.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Ref_Scale_CD setters follow the Name_TX pattern one for one, and only the column name
    ''' passed to AddCriteria changes. An edit to one text family therefore usually needs the same
    ''' edit in every text family below.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Scale_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Blank input is skipped before StartsWith is chosen, so an empty prefix never turns into a
    ''' match-everything criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Scale_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The flagged form of equality; it has the same non-blank precondition as
    ''' SetWhere_Ref_Scale_CD_Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table as SetWhere_Name_TX. The code itself is not trimmed, so a padded "
    ''' C" matches no branch and adds nothing even when the value is valid.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN criterion on Ref_Scale_CD, built the same way as the other IN_List setters; a Nothing
    ''' list throws before any criterion exists.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Ref_Scale_CD"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Ref_Scale_CD null test. It needs no argument, so nothing can make it skip.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Scale_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Scale_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Scale_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Scale_Dept_TX is treated as text throughout, so any numbers stored in it are compared as
    ''' strings, and no GreaterThan setter exists for this column.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on the department text, with the trailing True that all pattern operators
    ''' pass.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Dept_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Dept_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Dept_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes as SetWhere_Name_TX. Value is checked before QueryOption, so a
    ''' valid code with a blank value quietly does nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Dept_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A list of department strings goes into StaticInValues as given; one empty or blank entry
    ''' inside the list is not filtered out here.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Scale_Dept_TX"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Scale_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Dept_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Dept_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Port_TX is passed with the "String" type name, so a port is matched as text. Equals with
    ''' "80" is a different criterion from Equals with "080", and no numeric range is offered for
    ''' this column.
    ''' </summary>
    Public Sub SetWhere_Port_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Port_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Port_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Port_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Port_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option mapping as the other text columns. Because the "E" branch is tested first, an
    ''' empty code always gives unflagged equality.
    ''' </summary>
    Public Sub SetWhere_Port_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Port_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list of port strings; the entries are not checked to be numeric even though ports are
    ''' numbers.
    ''' </summary>
    Public Sub SetWhere_Port_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Port_TX"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Port_TX_IsNull()
        m_DataQuery.AddCriteria("Port_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Port_TX_IsNotNull()
        m_DataQuery.AddCriteria("Port_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IP_TX is also text. StartsWith and EndsWith give prefix and suffix matching, which is the
    ''' nearest these setters come to a range over addresses.
    ''' </summary>
    Public Sub SetWhere_IP_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_IP_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_IP_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_IP_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_IP_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The dispatcher for IP_TX follows the same branch order and the same no-op on unknown codes.
    ''' </summary>
    Public Sub SetWhere_IP_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list for IP_TX. The entries are compared as stored text, so they are not normalised here.
    ''' </summary>
    Public Sub SetWhere_IP_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "IP_TX"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_IP_TX_IsNull()
        m_DataQuery.AddCriteria("IP_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_IP_TX_IsNotNull()
        m_DataQuery.AddCriteria("IP_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Scale_Comm_Activ_YN keeps the full set of text operators. The setters do not limit the
    ''' value, so any non-blank text of any length is accepted, not just a single character.
    ''' </summary>
    Public Sub SetWhere_Scale_Comm_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Scale_Comm_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Comm_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Comm_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Comm_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table; "E" or an empty code gives an exact, unflagged comparison on the flag
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Scale_Comm_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Scale_Comm_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Scale_Comm_Activ_YN"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Scale_Comm_Activ_YN, which is distinct from testing for any particular flag
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Scale_Comm_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Comm_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Comm_Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Creat_BY text family. Its validation and operators are the same as Name_TX.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option mapping; an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Creat_BY"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equality test on Creat_DT only when IsDate accepts the text. CDate then parses it
    ''' with the current culture, so the same string can give different dates under different
    ''' regional settings. No TruncDate flag is set here, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Convenience overload that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue decides whether anything is added: a blank or non-date start adds nothing,
    ''' even when EndValue is a valid date. With both dates valid, it adds one Between criterion.
    ''' With a valid start and a blank, Nothing or unparseable end, it falls back to equality on the
    ''' start date alone.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing, so a missing EndValue goes to the ElseIf branch
            ' instead of failing in CDate. The two dates are not ordered or swapped, so a start
            ' later than the end reaches Between as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.ColName = "Creat_DT"
                q.Value = CDate(StartValue)
                q.EndValue = CDate(EndValue)
                q.Op = DataqueryOps.Between
                ' This branch assigns no DataType, while the single-date branch below sets
                ' "DateTime". Both branches copy TruncDateField unchanged.
                q.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Example: calling the two-argument overload with a valid start and "" as the end
                ' gives one equality criterion on Creat_DT with TruncDate True and DataType
                ' "DateTime".
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.ColName = "Creat_DT"
                q.Value = CDate(StartValue)
                q.Op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                q.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives the same result as the single-date fallback of the Range method with TruncDateField
    ''' True: one equality criterion with TruncDate forced on and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.ColName = "Creat_DT"
                q.Value = CDate(value)
                q.Op = DataqueryOps._Equals
                q.TruncDate = True
                q.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed Date, so no parsing or blank check happens and every call adds a criterion. A
    ''' caller passing Nothing sends Date.MinValue, because Date is a value type.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Calling both this and the GreaterThan setter gives two separate bound criteria. Neither one
    ''' sets TruncDate, unlike the Range method.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' DateTime null test. Here too, String.Empty only fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mod_BY text family. Its rules match Creat_BY exactly.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatcher rules; a blank value or an unknown code leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list for Mod_BY. A Nothing list throws, and an empty one is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Mod_BY"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Mod_DT setters mirror the Creat_DT ones line for line, including the culture-dependent
    ''' CDate parse and the silent skip of text that IsDate rejects.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the Creat_DT Range: the start must be a valid date, a bad end turns the call
    ''' into equality on the start, and the order of the two dates is not checked.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.ColName = "Mod_DT"
                q.Value = CDate(StartValue)
                q.EndValue = CDate(EndValue)
                q.Op = DataqueryOps.Between
                q.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.ColName = "Mod_DT"
                q.Value = CDate(StartValue)
                q.Op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                q.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Mod_DT: TruncDate is always True and DataType is "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.ColName = "Mod_DT"
                q.Value = CDate(value)
                q.Op = DataqueryOps._Equals
                q.TruncDate = True
                q.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Typed Date input bypasses IsDate, so any parsing of user text happens in the caller.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Scale_ID_Equals: zero or non-numeric text is dropped, and the value
    ''' is stored through CDec.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Scale_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raw string with the "Decimal" type name, and zero is allowed here.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Scale_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list for Scale_Location_ID. The entries stay strings and are not checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Scale_Location_ID"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on the location id, passed with the "Decimal" type name to match the other setters
    ''' for this column.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Scale_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN text family. Like Scale_Comm_Activ_YN, it accepts any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes; "ENC" is the only route to flagged equality through this method.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Activ_YN; a caller can pass both flag values to match either.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Activ_YN"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ingredients_Replace_Params_TX text family, with the same validation and operators as the
    ''' other text columns.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Replace_Params_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_Replace_Params_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_Replace_Params_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_Replace_Params_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_Replace_Params_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The dispatcher for this column follows the same branch order as SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Replace_Params_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ingredients_Replace_Params_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Ingredients_Replace_Params_TX"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ingredients_Replace_Params_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ingredients_Replace_Params_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_Replace_Params_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Because zero is skipped, a line length of 0 cannot be selected through this setter;
    ''' SetWhere_Ingredients_Line_Length_IN_List with a list holding "0" does reach it. A fractional
    ''' text such as "40.5" passes IsNumeric and is stored as the decimal 40.5, and there is no
    ''' whole-number check.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Line_Length_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ingredients_Line_Length", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Example: "40" adds Ingredients_Line_Length greater than the text "40" with the type name
    ''' "Decimal", while "abc" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Line_Length_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ingredients_Line_Length", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list for line lengths. The entries are strings, with no numeric or zero check.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Line_Length_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            q.ColName = "Ingredients_Line_Length"
            q.Op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ingredients_Line_Length, added on every call.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Line_Length_IsNull()
        m_DataQuery.AddCriteria("Ingredients_Line_Length", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ingredients_Line_Length_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_Line_Length", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
End Class
