' Adds filter criteria, one column at a time, to the query state inherited from
' GalriVik.BaseQueryHelper, for columns such as UserId, UserName, Store_ID, several date columns
' and a run of custom label columns. Methods that take a single text value first screen it:
' Nothing and blank or whitespace-only text are skipped, Decimal columns also need IsNumeric text,
' and DateTime columns need text that IsDate accepts. Input that passes either goes to
' m_DataQuery.AddCriteria as a column name, a value, a type tag and a DataqueryOps operator, or
' sets the fields of a DataQueryCriteria obtained from NewQueryCriteria. No method returns
' anything, so callers combine filters by calling several SetWhere methods on one instance. String
' columns get an exact, partial and code-driven matcher family, Decimal columns get equality and
' greater-than tests, and DateTime columns get equality, range, truncated-date and comparison
' tests, with list and null tests for most columns.
Option Strict On
Option Explicit On
Imports GalriVik

''' <summary>
''' Declares no fields of its own; every method works through members inherited from
''' GalriVik.BaseQueryHelper, chiefly m_DataQuery, so two helper instances never share criteria
''' through this class.
''' </summary>
Public Class UserQueryHelper
Inherits GalriVik.BaseQueryHelper

''' <summary>
''' Prepares two criteria that test the same text against UserName and against UserNum as one
''' parenthesised group. Overloads makes this overload by signature, rather than shadow, any
''' same-named member of the base class.
''' </summary>
Public Overloads Sub SetWhere_UserName_Or_Num_Equals(ByVal value As String)
        ' VB evaluates IsNot and = left to right, so this reads as (value IsNot Nothing) = True.
        ' AndAlso stops before Trim when value is Nothing, which avoids a NullReferenceException,
        ' and '   ' trims to empty and adds nothing.
        If value IsNot Nothing = True AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            ' Opening criterion of the pair: UserName equal to the text. StartParen marks it as
            ' the start of the bracket that the second criterion closes.
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "UserName"
            ' The untrimmed text is stored, so ' 42' keeps its leading space here even though the
            ' guard trimmed it for the blank test.
            qc.value = value
            qc.op = DataqueryOps._Equals
            ' The opening criterion gets the _Or condition and the closing one gets _And. Change
            ' them only together with the paren flags, because the three settings are made as a
            ' set.
            qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            qc.StartParen = True
            ' Closing criterion of the pair: UserNum equal to the same untrimmed text, flagged
            ' EndParen to close the bracket opened above.
            Dim qc2 As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc2.colname = "UserNum"
            qc2.value = value
            qc2.op = DataqueryOps._Equals
            ' _And on the closing criterion mirrors the _Or on the opening one; keep them paired
            ' if either is edited.
            qc2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            qc2.EndParen = True
        End If
    End Sub
    ''' <summary>
    ''' Same two-criterion pattern as the UserName/UserNum method, but pairs UserNum with
    ''' Card_No_TX, so one text value is checked against both columns.
    ''' </summary>
    Public Overloads Sub SetWhere_UserNum_Or_CardNum_Equals(ByVal value As String)
        ' Nothing, '' and whitespace-only text are skipped before any criterion is created;
        ' anything else, including non-numeric text, is accepted for both columns.
        If value IsNot Nothing = True AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            ' Opening criterion: UserNum equal to the raw text, with the _Or condition and
            ' StartParen set below.
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "UserNum"
            qc.value = value
            qc.op = DataqueryOps._Equals
            qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            qc.StartParen = True
            ' Closing criterion: Card_No_TX equal to the same text, carrying _And and EndParen to
            ' complete the pair.
            Dim qc2 As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc2.colname = "Card_No_TX"
            qc2.value = value
            qc2.op = DataqueryOps._Equals
            qc2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            qc2.EndParen = True
        End If
    End Sub

    ''' <summary>
    ''' Equality on UserId for a number supplied as text; the text is converted to Decimal before it
    ''' reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_UserId_Equals(ByVal value As String)
        ' Checks run in order and stop at the first failure: not Nothing, not blank, IsNumeric,
        ' then non-zero. CDbl runs only after IsNumeric passes, so 'abc' never reaches a
        ' conversion. '12' adds UserId = 12, while '0', '0.00' and ' ' add nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns '12' into the Decimal 12, so the criterion holds a number tagged
            ' 'Decimal' rather than the original string.
            m_DataQuery.AddCriteria("UserId", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on UserId. Unlike the equality method there is no non-zero test, so '0' adds
    ''' UserId &gt; 0 and '-5' adds UserId &gt; -5.
    ''' </summary>
    Public Sub SetWhere_UserId_GreaterThan(ByVal value As String)
        ' IsNumeric must pass before AddCriteria is reached; 'abc' and blank text are skipped
        ' without error.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The string itself is passed, not a converted number; the 'Decimal' tag is the only
            ' type information given to AddCriteria.
            m_DataQuery.AddCriteria("UserId", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' Limits UserId to a set of values supplied as a list of strings, using the InQuery operator.
     ''' </summary>
     Public Sub SetWhere_UserId_IN_List(ByVal values As List(Of String))
        ' Count is read directly, so a Nothing list throws NullReferenceException here; an empty
        ' list passes through without creating a criterion.
        If values.Count > 0 Then
            ' A fresh criterion comes from NewQueryCriteria, and only its column, operator and
            ' StaticInValues are set: no single value or type tag.
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "UserId"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The list goes in as given, with no trimming, numeric check or duplicate removal, so
            ' '7', '7' and 'x' are all handed over.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input, so every call adds the UserId IS NULL test; String.Empty only fills the value
    ''' argument of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_UserId_IsNull()
        m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Inverse of the IsNull method: requires UserId to hold a value, again with String.Empty in
    ''' the value slot.
    ''' </summary>
    Public Sub SetWhere_UserId_IsNotNull()
        m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Name. AddCriteria gets no fifth argument here, and that missing True is the
    ''' only difference from the EqualsNoCase method below.
    ''' </summary>
    Public Sub SetWhere_Name_Equals(ByVal value As String)
        ' Nothing and whitespace-only text are skipped, but text that passes is used untrimmed, so
        ' ' Ann' is matched with its leading space.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Name; like the other partial matchers it passes True as the fifth argument
    ''' of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Name, with the same trailing True as Contains and EndsWith.
    ''' </summary>
    Public Sub SetWhere_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Name; 'son' requests names ending in that text, passed with the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same _Equals operator as Name_Equals, plus the trailing True; the two calls differ in
    ''' nothing else.
    ''' </summary>
    Public Sub SetWhere_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks one Name matcher by a short code: 'C' Contains, 'E' or empty Equals, 'SW' StartsWith,
    ''' 'EW' EndsWith, 'ENC' Equals with the True flag. Codes are compared exactly, so 'c' or 'sw'
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Name(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before the code, so a blank value adds nothing whatever QueryOption
        ' says.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                ' 'C' gives the same criterion as SetWhere_Name_Contains.
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Branches run top to bottom, so an empty option stops here with plain Equals. VB
                ' string = treats Nothing as empty, so a Nothing option lands here too rather than
                ' throwing.
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' 'SW' gives the same criterion as SetWhere_Name_StartsWith.
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' 'EW' gives the same criterion as SetWhere_Name_EndsWith.
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for 'ENC', since empty text was already taken by the 'E' branch;
                ' repeats the Equals call with the True flag.
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restricts Name to a fixed set of strings via InQuery; the criterion's fields are set on the
    ''' object NewQueryCriteria returns.
    ''' </summary>
    Public Sub SetWhere_Name_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty one adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Name"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not trimmed or checked, so a blank string in the list is handed over
            ' like any other value.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional Name IS NULL test; String.Empty is a filler for the value argument.
    ''' </summary>
    Public Sub SetWhere_Name_IsNull()
        m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional Name IS NOT NULL test, the counterpart of the method above.
    ''' </summary>
    Public Sub SetWhere_Name_IsNotNull()
        m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on POS_Security_GP from numeric text, converted to Decimal first.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_Equals(ByVal value As String)
        ' As with UserId, zero is excluded: '0' adds nothing, so this method cannot ask for
        ' POS_Security_GP = 0; '3' adds POS_Security_GP = 3.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec runs only after IsNumeric and the non-zero test have passed.
            m_DataQuery.AddCriteria("POS_Security_GP", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on POS_Security_GP; '0' is accepted here and adds POS_Security_GP &gt; 0.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' Passes the original string with the 'Decimal' tag, unlike the equality method, which
            ' converts first.
            m_DataQuery.AddCriteria("POS_Security_GP", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' InQuery on POS_Security_GP with a list of numeric strings; the strings are not converted or
     ''' checked.
     ''' </summary>
     Public Sub SetWhere_POS_Security_GP_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count; an empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "POS_Security_GP"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds POS_Security_GP IS NULL, tagged 'Decimal'.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_IsNull()
        m_DataQuery.AddCriteria("POS_Security_GP", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds POS_Security_GP IS NOT NULL, tagged 'Decimal'.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_IsNotNull()
        m_DataQuery.AddCriteria("POS_Security_GP", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact, flag-free match on UserName, the case the dispatcher uses for code 'E' or an empty
    ''' code.
    ''' </summary>
    Public Sub SetWhere_UserName_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing; other text goes through untrimmed.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on UserName, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UserName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on UserName; 'adm' requests names that begin with that text.
    ''' </summary>
    Public Sub SetWhere_UserName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on UserName, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UserName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True; differs from SetWhere_UserName_Equals only by that flag.
    ''' </summary>
    Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven UserName matcher with the same mapping as SetWhere_Name: 'C', 'E'/empty, 'SW',
    ''' 'EW', 'ENC'; any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_UserName(ByVal value As String, ByVal QueryOption As String)
        ' Blank value means no criterion, regardless of the code.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only 'ENC' reaches this branch.
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on UserName with the caller's list of names.
    ''' </summary>
    Public Sub SetWhere_UserName_IN_List(ByVal values As List(Of String))
        ' Nothing throws on Count; an empty list is silently ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "UserName"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' No trimming or de-duplication happens before the list is set.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds UserName IS NULL.
    ''' </summary>
    Public Sub SetWhere_UserName_IsNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds UserName IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_UserName_IsNotNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Email_TX with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        ' Text is not checked for any format beyond being non-blank; 'x' passes the same as a
        ' longer value.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Email_TX, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Email_TX; useful with a suffix such as '.org', and passed with the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Email_TX.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Email_TX matcher using the same codes as the other string columns.
    ''' </summary>
    Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                ' 'C' maps to the Contains call.
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' 'E', empty and Nothing codes stop here.
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only 'ENC' arrives here, as the empty case was taken earlier.
                m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Email_TX with the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IN_List(ByVal values As List(Of String))
        ' Count on a Nothing list throws; zero entries add nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Email_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Email_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Email_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on UserNum; although the name suggests a number, it is tagged 'String' and given
    ''' no numeric check.
    ''' </summary>
    Public Sub SetWhere_UserNum_Equals(ByVal value As String)
        ' Any non-blank text passes, so 'A-17' is accepted just like '17'.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on UserNum, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UserNum_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on UserNum; '10' requests values beginning with those characters, compared
    ''' as text.
    ''' </summary>
    Public Sub SetWhere_UserNum_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on UserNum, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UserNum_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on UserNum.
    ''' </summary>
    Public Sub SetWhere_UserNum_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven UserNum matcher: 'C', 'E'/empty, 'SW', 'EW', 'ENC'.
    ''' </summary>
    Public Sub SetWhere_UserNum(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing codes fall to this flag-free equality.
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on UserNum with string values; since the column is tagged 'String' elsewhere, the
    ''' list is not converted.
    ''' </summary>
    Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws; an empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "UserNum"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds UserNum IS NULL.
    ''' </summary>
    Public Sub SetWhere_UserNum_IsNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds UserNum IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_UserNum_IsNotNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Store_ID from numeric text; '4' adds Store_ID = 4.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' A zero Store_ID is never filtered by this method, because '0' fails the non-zero test
        ' and returns without adding anything.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The Decimal from CDec, not the text, is passed.
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Store_ID; no non-zero test, so '0' adds Store_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The text is passed unconverted with the 'Decimal' tag.
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' InQuery on Store_ID with the caller's list.
     ''' </summary>
     Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Store_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Values are not run through IsNumeric, unlike the single-value methods.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Store_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Store_ID IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Locked_YN, tagged 'String' with no restriction on the text's length or
    ''' content.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_Equals(ByVal value As String)
        ' Blank or Nothing input adds nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Locked_YN, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Locked_YN.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Locked_YN.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Locked_YN.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Locked_YN matcher, same code table as the other string columns.
    ''' </summary>
    Public Sub SetWhere_Locked_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code ends here with plain equality.
                m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only with 'ENC'.
                m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Locked_YN with the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_IN_List(ByVal values As List(Of String))
        ' Nothing throws on Count; an empty list is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Locked_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Locked_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_IsNull()
        m_DataQuery.AddCriteria("Locked_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Locked_YN IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_IsNotNull()
        m_DataQuery.AddCriteria("Locked_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on Locked_DT; text that IsDate rejects, such as 'soon', adds nothing.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_Equals(ByVal value As String)
        ' IsDate and CDate read the text with the current culture's date formats, so the same
        ' string can give different dates on machines with different regional settings.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            ' CDate keeps any time of day in the text, and no TruncDate flag is set, unlike the
            ' DateTrunc method below.
            m_DataQuery.AddCriteria("Locked_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form that forwards with TruncDateField = True, so callers get truncation unless
    ''' they use the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Locked_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Adds a Between criterion when both ends parse as dates, or an equality on the start date
    ''' when only the start parses.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank start stops everything, even when EndValue is a valid date, so this
        ' method cannot express an open start.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' IsDate(Nothing) is False, so a missing EndValue sends control to the single-date
            ' branch instead of throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Uses m_DataQuery.NewQueryCriteria, and the fields below are set on the returned
                ' object.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Locked_DT"
                qc.value = CDate(StartValue)
                ' The bounds are kept in the order given; nothing swaps them when the start is
                ' later than the end.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' Carries the caller's flag; through the two-argument overload this is always
                ' True.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Fallback when EndValue is blank or not a date: a valid start with end '' becomes
                ' Locked_DT equal to the start, and only this branch sets DataType to 'DateTime'.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Locked_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Locked_DT with TruncDate forced True. It sets the same fields as the Range
    ''' fallback with truncation on.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_DateTrunc(ByVal value As String)
        ' Same three screens as the Equals method: not Nothing, not blank, IsDate.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Locked_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            ' The forced True here is what distinguishes this from SetWhere_Locked_DT_Equals,
            ' which sets no truncation.
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, not text, so there is no parsing or blank check. In VB, Nothing for a Date is
    ''' its default value, the earliest DateTime, so such a call still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Locked_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Locked_DT with an already typed Date; no truncation flag is passed.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Locked_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds Locked_DT IS NULL, tagged 'DateTime'.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_IsNull()
        m_DataQuery.AddCriteria("Locked_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Locked_DT IS NOT NULL, tagged 'DateTime'.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_IsNotNull()
        m_DataQuery.AddCriteria("Locked_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on Change_Dt, time part included.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_Equals(ByVal value As String)
        ' Blank or unparseable text is skipped before CDate can throw.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Change_Dt", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True and forwards to the three-argument Change_Dt range.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Change_Dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between on Change_Dt when both bounds parse, equality on the start when only it parses,
    ''' nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start must be non-blank; a range with only an end date adds nothing.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' Both texts must satisfy IsDate; a malformed end such as 'xx' drops to the
            ' single-date branch rather than failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Change_Dt"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' Truncation follows the caller's flag for both bounds' criterion.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Fallback criterion: equality on the start date, typed 'DateTime', with the
                ' caller's truncation flag.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Change_Dt"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated-date equality on Change_Dt; TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_DateTrunc(ByVal value As String)
        ' Invalid or blank text adds nothing, so CDate never sees it.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Change_Dt"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Change_Dt; the Date parameter means no text parsing happens.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Change_Dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Change_Dt with the given Date.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Change_Dt", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds Change_Dt IS NULL.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_IsNull()
        m_DataQuery.AddCriteria("Change_Dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Change_Dt IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_IsNotNull()
        m_DataQuery.AddCriteria("Change_Dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on Creat_DT from text.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so text like '31/31' is skipped rather than throwing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with truncation on; this is the form to use for whole-day ranges on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Three-argument Creat_DT range: Between when both parse, start-date equality when only the
    ''' start parses.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Nothing or blank StartValue ends the method at once.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' When EndValue is Nothing, IsDate returns False and the code goes on to the
            ' start-only test.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                ' Between uses value as the lower bound and Endvalue as the upper, exactly as
                ' supplied.
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Start-only fallback on Creat_DT, with DataType 'DateTime' and the caller's
                ' truncation flag.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated-date equality on Creat_DT, same fields as the range fallback with truncation on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Only text that IsDate accepts reaches the criterion.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Creat_DT with a typed Date; no validation is needed or done.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Creat_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds Creat_DT IS NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Creat_DT IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY, tagged 'String'.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Nothing or blank text is skipped; other text goes in untrimmed.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Creat_BY, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Creat_BY matcher with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code gives plain equality here.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Creat_BY with the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' Count throws on Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Creat_BY IS NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Creat_BY IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Whitespace-only text such as a single tab is treated as blank, because Trim removes it
        ' before the empty test.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Mod_BY, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Mod_BY matcher: 'C', 'E'/empty, 'SW', 'EW', 'ENC'.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code lands here before the ENC test is reached.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only 'ENC'.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' Nothing list throws; empty list is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Mod_BY IS NULL.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Mod_BY IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN, tagged 'String'.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Activ_YN matcher with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives flag-free equality.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for 'ENC'.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Activ_YN with the caller's list.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' Count throws on a Nothing list; zero entries add nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Activ_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Activ_YN IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Warehouse_ID from numeric text, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Zero is rejected along with non-numeric and blank text, so '0' adds no Warehouse_ID
        ' filter at all.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' '8' reaches AddCriteria as the Decimal 8, tagged 'Decimal'.
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Warehouse_ID; zero passes.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The unconverted string goes to AddCriteria.
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' InQuery on Warehouse_ID with string values.
     ''' </summary>
     Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        ' Nothing throws on Count; empty adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Warehouse_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' No IsNumeric check is applied to the list entries.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Warehouse_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Warehouse_ID IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Bill_Breakdown_ID from numeric text.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_Equals(ByVal value As String)
        ' '0' and '0.0' both convert to zero and are skipped, while '2' adds Bill_Breakdown_ID =
        ' 2.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The Decimal produced by CDec is what the criterion holds.
            m_DataQuery.AddCriteria("Bill_Breakdown_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Bill_Breakdown_ID with no zero exclusion.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' Text is passed as is, tagged 'Decimal'.
            m_DataQuery.AddCriteria("Bill_Breakdown_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' InQuery on Bill_Breakdown_ID with the caller's strings.
     ''' </summary>
     Public Sub SetWhere_Bill_Breakdown_ID_IN_List(ByVal values As List(Of String))
        ' Nothing throws; an empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Bill_Breakdown_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Bill_Breakdown_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_IsNull()
        m_DataQuery.AddCriteria("Bill_Breakdown_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Bill_Breakdown_ID IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_IsNotNull()
        m_DataQuery.AddCriteria("Bill_Breakdown_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_Equals(ByVal value As String)
        ' Blank or Nothing input skips the call.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Use_Default_Starting_Cash_YN, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven matcher for Use_Default_Starting_Cash_YN with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only 'ENC'.
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_IN_List(ByVal values As List(Of String))
        ' Nothing list throws; empty list is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Use_Default_Starting_Cash_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Use_Default_Starting_Cash_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_IsNull()
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Use_Default_Starting_Cash_YN IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_IsNotNull()
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on StoreLiveCloud_User_ID from numeric text.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_User_ID_Equals(ByVal value As String)
        ' A zero value is never filtered here; '0' returns without adding a criterion.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Converted to Decimal before the call, unlike the greater-than method.
            m_DataQuery.AddCriteria("StoreLiveCloud_User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on StoreLiveCloud_User_ID; zero is allowed.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_User_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The original string is passed with the 'Decimal' tag.
            m_DataQuery.AddCriteria("StoreLiveCloud_User_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' InQuery on StoreLiveCloud_User_ID.
     ''' </summary>
     Public Sub SetWhere_StoreLiveCloud_User_ID_IN_List(ByVal values As List(Of String))
        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "StoreLiveCloud_User_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds StoreLiveCloud_User_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_User_ID_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds StoreLiveCloud_User_ID IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown1, tagged 'String'.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown1.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown1.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown1.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown1.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown1 matcher with the shared code table.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives the flag-free equality.
                m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown1.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_IN_List(ByVal values As List(Of String))
        ' Nothing throws on Count; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown1"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown1 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown1", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown1 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown1", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown2.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown2.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown2.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown2.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown2.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown2 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only 'ENC' reaches this.
                m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown2.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_IN_List(ByVal values As List(Of String))
        ' Nothing list throws; empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown2"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown2 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown2", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown2 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown2", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown3.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown3.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown3.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown3.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown3.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown3 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code lands here.
                m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown3.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown3"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown3 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown3", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown3 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown3", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown4.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown4.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown4.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown4.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown4.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown4 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives plain equality.
                m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown4.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown4"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown4 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown4", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown4 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown4", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown5.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown5.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown5.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown5.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown5.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown5 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown5.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown5"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown5 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown5", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown5 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown5", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown6.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown6.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown6.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown6.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown6.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown6 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code lands here.
                m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown6.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown6"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown6 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown6", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown6 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown6", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown7.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown7.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown7.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown7.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown7.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown7 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives plain equality.
                m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown7.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown7"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown7 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown7", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown7 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown7", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDropdown8.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomDropdown8.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomDropdown8.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomDropdown8.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomDropdown8.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomDropdown8 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomDropdown8.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDropdown8"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown8 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown8", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDropdown8 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown8", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomText9, tagged 'String'.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing; other text is used untrimmed.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomText9.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomText9.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomText9.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomText9.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomText9 matcher with the shared code table.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code lands on the flag-free equality.
                m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomText9", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomText9.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_IN_List(ByVal values As List(Of String))
        ' Nothing throws on Count; empty adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomText9"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomText9 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_IsNull()
        m_DataQuery.AddCriteria("lblCustomText9", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomText9 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomText9_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomText9", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomText10.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomText10.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomText10.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomText10.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomText10.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomText10 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomText10", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomText10.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomText10"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomText10 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_IsNull()
        m_DataQuery.AddCriteria("lblCustomText10", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomText10 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomText10_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomText10", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on lblCustomDate11, the one custom label column handled as a date here.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_Equals(ByVal value As String)
        ' IsDate must accept the text before CDate runs, so malformed input is skipped rather than
        ' raising an exception.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("lblCustomDate11", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument range on lblCustomDate11; passes True for truncation.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_lblCustomDate11_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between on lblCustomDate11 when both bounds parse, otherwise equality on the start when only
    ''' it parses.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Nothing or blank StartValue adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' A blank EndValue fails IsDate, so the start-only branch handles it.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "lblCustomDate11"
                qc.value = CDate(StartValue)
                ' Upper bound stored as given; no ordering check against the lower bound.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Start-only fallback for lblCustomDate11, typed 'DateTime' with the caller's
                ' truncation flag.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "lblCustomDate11"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated-date equality on lblCustomDate11, matching the range fallback when truncation is
    ''' on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_DateTrunc(ByVal value As String)
        ' Screens for Nothing, blank and non-date text before converting.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomDate11"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on lblCustomDate11 with a typed Date and no truncation flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate11", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on lblCustomDate11 with a typed Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate11", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDate11 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate11", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomDate11 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate11_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate11", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomText12.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on lblCustomText12.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on lblCustomText12.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on lblCustomText12.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on lblCustomText12.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven lblCustomText12 matcher.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives plain equality.
                m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("lblCustomText12", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on lblCustomText12.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "lblCustomText12"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds lblCustomText12 IS NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_IsNull()
        m_DataQuery.AddCriteria("lblCustomText12", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds lblCustomText12 IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_lblCustomText12_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomText12", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Card_No_TX; the same column is also paired with UserNum in
    ''' SetWhere_UserNum_Or_CardNum_Equals.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing; digits are not required.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Card_No_TX, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Card_No_TX.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Card_No_TX; '1234' requests values ending in those characters.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Card_No_TX.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Card_No_TX matcher with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Card_No_TX with the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws on Count; empty adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Card_No_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Card_No_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Card_No_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Accounting_Link_ID. Despite the ID suffix it is tagged 'String' with no
    ''' numeric check, unlike the Decimal ID columns above.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' Any non-blank text passes, including non-numeric values.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Accounting_Link_ID matcher.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code lands here.
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Accounting_Link_ID; values stay strings.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Accounting_Link_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Accounting_Link_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Accounting_Link_ID IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on Last_Sync_DT, time included.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Equals(ByVal value As String)
        ' Non-date text such as 'never' is skipped before conversion.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument Last_Sync_DT range with truncation on.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between on Last_Sync_DT when both bounds parse, start-only equality when only the start
    ''' does.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Blank or Nothing start adds nothing.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' An unparseable EndValue does not abort the call; it only moves control to the
            ' fallback.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Last_Sync_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' Truncation comes from the caller, True through the shorter overload.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Fallback equality on the start date, typed 'DateTime'.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Last_Sync_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated-date equality on Last_Sync_DT; TruncDate is fixed at True.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_DateTrunc(ByVal value As String)
        ' Same three screens as the Equals method before CDate runs.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Last_Sync_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Last_Sync_DT with a typed Date; no text parsing.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Last_Sync_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds Last_Sync_DT IS NULL.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Last_Sync_DT IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on StoreLiveCloud_LastLocalUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        ' Blank or non-date text is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument range on StoreLiveCloud_LastLocalUpdate_DT, truncation on.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between when both bounds parse, start-only equality otherwise, nothing if the start is blank
    ''' or invalid.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start bound is mandatory; an end alone adds nothing.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' IsDate on a Nothing EndValue is False, so this branch is skipped without error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                qc.value = CDate(StartValue)
                ' Bounds are used as given, so reversed dates are passed through unchanged.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Start-only fallback, typed 'DateTime', with the caller's truncation flag.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated-date equality on StoreLiveCloud_LastLocalUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        ' Only text that IsDate accepts reaches CDate.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on StoreLiveCloud_LastLocalUpdate_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on StoreLiveCloud_LastLocalUpdate_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds StoreLiveCloud_LastLocalUpdate_DT IS NULL.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds StoreLiveCloud_LastLocalUpdate_DT IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Email_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Email_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Email_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Email_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Email_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Email_Username_TX matcher.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Email_Username_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Email_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Email_Username_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Email_Username_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_IsNull()
        m_DataQuery.AddCriteria("Email_Username_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Email_Username_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Email_Username_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_Username_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Server_Port_TX. It is tagged 'String', so '25' and '025' are different values
    ''' to this criterion.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_Equals(ByVal value As String)
        ' No numeric check: any non-blank text is accepted.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Server_Port_TX.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Server_Port_TX.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Server_Port_TX.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Server_Port_TX.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Server_Port_TX matcher.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives plain equality.
                m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Server_Port_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Server_Port_TX; entries stay text.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Server_Port_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Server_Port_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_IsNull()
        m_DataQuery.AddCriteria("Server_Port_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Server_Port_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Server_Port_TX_IsNotNull()
        m_DataQuery.AddCriteria("Server_Port_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Server_URL_TX.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_Equals(ByVal value As String)
        ' Blank input is skipped; no format check is made.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Server_URL_TX.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Server_URL_TX.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Server_URL_TX.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Server_URL_TX.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Server_URL_TX matcher.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Server_URL_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Server_URL_TX.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Server_URL_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Server_URL_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_IsNull()
        m_DataQuery.AddCriteria("Server_URL_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Server_URL_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Server_URL_TX_IsNotNull()
        m_DataQuery.AddCriteria("Server_URL_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Use_SSL_YN.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Use_SSL_YN.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Use_SSL_YN.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Use_SSL_YN.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Use_SSL_YN.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Use_SSL_YN matcher.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code lands here.
                m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Use_SSL_YN.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Use_SSL_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Use_SSL_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_IsNull()
        m_DataQuery.AddCriteria("Use_SSL_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Use_SSL_YN IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Use_SSL_YN_IsNotNull()
        m_DataQuery.AddCriteria("Use_SSL_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Email_Password_TX, with the caller's text used as given.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_Equals(ByVal value As String)
        ' Blank or Nothing text adds nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Email_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Email_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Email_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Email_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Email_Password_TX matcher.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Email_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Email_Password_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Email_Password_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_IsNull()
        m_DataQuery.AddCriteria("Email_Password_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Email_Password_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_Password_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Web_User_ID from numeric text, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Web_User_ID_Equals(ByVal value As String)
        ' '0' is skipped by the non-zero test, so this cannot filter for Web_User_ID = 0; '15'
        ' adds Web_User_ID = 15.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The Decimal value, not the text, is stored.
            m_DataQuery.AddCriteria("Web_User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Web_User_ID; zero passes.
    ''' </summary>
    Public Sub SetWhere_Web_User_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The original text is passed with the 'Decimal' tag.
            m_DataQuery.AddCriteria("Web_User_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' InQuery on Web_User_ID with string entries.
     ''' </summary>
     Public Sub SetWhere_Web_User_ID_IN_List(ByVal values As List(Of String))
        ' Nothing throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Web_User_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Web_User_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Web_User_ID_IsNull()
        m_DataQuery.AddCriteria("Web_User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Web_User_ID IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Web_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Email_From_Display_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Email_From_Display_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Email_From_Display_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Email_From_Display_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Email_From_Display_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Email_From_Display_TX matcher.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives plain equality.
                m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Email_From_Display_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Email_From_Display_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Email_From_Display_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_IsNull()
        m_DataQuery.AddCriteria("Email_From_Display_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Email_From_Display_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Email_From_Display_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_From_Display_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Email_From_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Email_From_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on Email_From_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on Email_From_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on Email_From_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Email_From_Name_TX matcher.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Email_From_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Email_From_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Email_From_Name_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Email_From_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Email_From_Name_TX IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Email_From_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_From_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on RemoteMobileOrCloudUser_YN.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on RemoteMobileOrCloudUser_YN.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on RemoteMobileOrCloudUser_YN.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on RemoteMobileOrCloudUser_YN.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on RemoteMobileOrCloudUser_YN.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven RemoteMobileOrCloudUser_YN matcher.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code lands here.
                m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on RemoteMobileOrCloudUser_YN.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "RemoteMobileOrCloudUser_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds RemoteMobileOrCloudUser_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_IsNull()
        m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds RemoteMobileOrCloudUser_YN IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_IsNotNull()
        m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on ChangePasswordOnLogin_YN.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on ChangePasswordOnLogin_YN.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on ChangePasswordOnLogin_YN.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on ChangePasswordOnLogin_YN.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on ChangePasswordOnLogin_YN.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven ChangePasswordOnLogin_YN matcher.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing code stops here.
                m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on ChangePasswordOnLogin_YN.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "ChangePasswordOnLogin_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds ChangePasswordOnLogin_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_IsNull()
        m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds ChangePasswordOnLogin_YN IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_ChangePasswordOnLogin_YN_IsNotNull()
        m_DataQuery.AddCriteria("ChangePasswordOnLogin_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on RequireLotTracking_YN.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_Equals(ByVal value As String)
        ' Blank input is skipped.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on RequireLotTracking_YN.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith match on RequireLotTracking_YN.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith match on RequireLotTracking_YN.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True on RequireLotTracking_YN.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven RequireLotTracking_YN matcher.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty code gives plain equality.
                m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' only.
                m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on RequireLotTracking_YN.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_IN_List(ByVal values As List(Of String))
        ' Nothing throws; empty is ignored.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "RequireLotTracking_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds RequireLotTracking_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_IsNull()
        m_DataQuery.AddCriteria("RequireLotTracking_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds RequireLotTracking_YN IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_IsNotNull()
        m_DataQuery.AddCriteria("RequireLotTracking_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on Lot_DT from text.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_Equals(ByVal value As String)
        ' Nothing, blank and non-date text are skipped before CDate runs.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Lot_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument Lot_DT range, truncation on.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Lot_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between on Lot_DT when both bounds parse, equality on the start when only it parses, nothing
    ''' when the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' An end date alone never produces a criterion.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' A blank or invalid EndValue falls through to the start-only test.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Lot_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                ' Between with value as the lower bound and Endvalue as the upper, unchecked for
                ' order.
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Start-only fallback on Lot_DT, typed 'DateTime', with the caller's truncation
                ' flag.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Lot_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated-date equality on Lot_DT, TruncDate fixed at True.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_DateTrunc(ByVal value As String)
        ' Screens as in SetWhere_Lot_DT_Equals before converting.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Lot_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Lot_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Lot_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Lot_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Lot_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds Lot_DT IS NULL.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_IsNull()
        m_DataQuery.AddCriteria("Lot_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Lot_DT IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Lot_DT_IsNotNull()
        m_DataQuery.AddCriteria("Lot_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Daily_Lot_NR from numeric text, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Daily_Lot_NR_Equals(ByVal value As String)
        ' Zero is rejected, so '0' adds no criterion, while '3' adds Daily_Lot_NR = 3.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The converted Decimal is what AddCriteria receives.
            m_DataQuery.AddCriteria("Daily_Lot_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Daily_Lot_NR; '0' is accepted here.
    ''' </summary>
    Public Sub SetWhere_Daily_Lot_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The text is passed unconverted with the 'Decimal' tag.
            m_DataQuery.AddCriteria("Daily_Lot_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
     ''' <summary>
     ''' InQuery on Daily_Lot_NR with string entries.
     ''' </summary>
     Public Sub SetWhere_Daily_Lot_NR_IN_List(ByVal values As List(Of String))
        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Daily_Lot_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not checked with IsNumeric before being set.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds Daily_Lot_NR IS NULL.
    ''' </summary>
    Public Sub SetWhere_Daily_Lot_NR_IsNull()
        m_DataQuery.AddCriteria("Daily_Lot_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds Daily_Lot_NR IS NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Daily_Lot_NR_IsNotNull()
        m_DataQuery.AddCriteria("Daily_Lot_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
