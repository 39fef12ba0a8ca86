' Builds the filter for a user query by adding criteria to the query object inherited from
' BaseQueryHelper as m_DataQuery, one setter per column and match style. Text columns accept any
' non-blank value. Number columns also need numeric input, and their equals setters skip zero. The
' null checks take no input. Calls only add to the shared query, so a caller narrows a search by
' calling several setters in any order. Every setter dereferences the inherited query object, so
' that object must exist before the first call.
Imports GalriVik

Partial Public Class V_UserQueryHelper : Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds a Startswith criterion on Salt_Tx. Trim is used only to test for blank input: " ab "
    ''' passes and is passed on untrimmed, while Nothing or "   " adds nothing. The null test must
    ''' come first because OrElse short-circuits, and Trim on Nothing would throw.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' Same blank guard as above. In this file the trailing True argument goes with every contains,
    ''' starts-with and ends-with call and with the equals-no-case form, but never with the plain
    ''' equals form.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' The only difference from a plain equals call is the trailing True flag on _Equals. How that
    ''' flag changes the comparison is left to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps a short option code to a match style: "C" contains, "E" or empty exact equals, "SW"
    ''' starts with, "EW" ends with, "ENC" equals with the True flag. A code matching none of these,
    ''' such as "X", falls through every branch and adds nothing, so the caller gets no error for a
    ''' typo.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx(ByVal value As String,ByVal QueryOption As String)
        ' The value is checked once, before the option is looked at, so a blank value adds nothing
        ' whatever the option.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Takes a different path from AddCriteria. A criterion object is obtained from
    ''' NewQueryCriteria on the DataQuery property, then given the column, the InQuery operator and
    ''' the list. An empty list leaves the query unchanged. A Nothing list throws on the Count
    ''' access, so callers must always pass a list.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="Salt_Tx"
            qc.op = DataqueryOps.InQuery
            ' The entries are passed on as they are. Unlike AddCriteria calls, no type tag is set
            ' here.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' There is no input check, so each call adds an IsNull criterion. String.Empty only fills the
    ''' value argument and carries no filter value.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_IsNull()
        Me.m_DataQuery.AddCriteria("Salt_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull setter. Calling both for the same column adds two opposite criteria.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("Salt_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Fails_Nr. The input must be non-blank, pass IsNumeric and be non-zero.
    ''' "5" adds Fails_Nr = 5D, while "0", "0.0" or "abc" add nothing, so this setter cannot select
    ''' a zero count. OrElse stops at IsNumeric, so CDbl never sees non-numeric text and cannot
    ''' throw here.
    ''' </summary>
    Public Sub SetWhere_Fails_Nr_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0  Then
            Exit Sub
        End If
        ' CDec converts the checked text to match the "Decimal" type tag; for example, "3" becomes
        ' 3D.
        Me.m_DataQuery.AddCriteria("Fails_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike the equals setter, zero is not skipped: "0" asks for Fails_Nr greater than 0. The
    ''' value goes to AddCriteria as text next to the "Decimal" tag, with no CDec conversion here.
    ''' </summary>
    Public Sub SetWhere_Fails_Nr_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Fails_Nr", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same list path as the text columns. The entries get no IsNumeric check, so non-numeric
    ''' strings reach the criterion unchanged.
    ''' </summary>
    Public Sub SetWhere_Fails_Nr_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="Fails_Nr"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Same as the text IsNull setters, except for the "Decimal" tag. The empty-string value is
    ''' still only a placeholder.
    ''' </summary>
    Public Sub SetWhere_Fails_Nr_IsNull()
        Me.m_DataQuery.AddCriteria("Fails_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Fails_Nr_IsNotNull()
        Me.m_DataQuery.AddCriteria("Fails_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on ChangeLoginPw_YN, without the trailing flag that the EqualsNoCase setter
    ''' below adds. Blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains match. Like the other pattern setters, it passes the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Starts-with match. A value of " Y" is not trimmed before it is passed on, so the leading
    ''' space stays part of the pattern.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' Ends-with match under the same blank guard and flag as the starts-with setter.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Equals with the trailing flag. This is what the "ENC" code of the dispatcher below produces.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option table as the Salt_Tx dispatcher. For example, ("Y", "E") adds a plain equals,
    ''' ("Y", "ENC") adds the flagged equals, and ("Y", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN(ByVal value As String,ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing. A Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="ChangeLoginPw_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input, so each call adds an IsNull criterion on this column.
    ''' </summary>
    Public Sub SetWhere_ChangeLoginPw_YN_IsNull()
        Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ChangeLoginPw_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("ChangeLoginPw_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UserNum is tagged "String" here, so its setters reject only blank input and do no numeric
    ''' check or zero skip, unlike Fails_Nr. "007" is kept as text with its leading zeros.
    ''' </summary>
    Public Sub SetWhere_UserNum_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_UserNum_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        ' Contains match with the trailing flag. "12" matches any UserNum with "12" anywhere in
        ' it, as far as AddCriteria's Contains goes.
        Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_UserNum_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_UserNum_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equals, the same call the "ENC" code produces below.
    ''' </summary>
    Public Sub SetWhere_UserNum_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' For example, ("12", "SW") adds a flagged Startswith on "12", ("12", "") adds a plain equals,
    ''' and ("12", "sw") matches no branch under a case-sensitive comparison and adds nothing.
    ''' </summary>
    Public Sub SetWhere_UserNum(ByVal value As String,ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The criterion is built through NewQueryCriteria rather than AddCriteria. An empty list is
    ''' ignored, and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="UserNum"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UserNum_IsNull()
        Me.m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IsNotNull criterion on UserNum.
    ''' </summary>
    Public Sub SetWhere_UserNum_IsNotNull()
        Me.m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on Ref_Password_CD. Blank input is skipped, so a blank code cannot be searched
    ''' for this way; the IsNull setter below covers missing values.
    ''' </summary>
    Public Sub SetWhere_Ref_Password_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains match with the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Password_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ref_Password_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' Ends-with match with the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Password_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Password_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same dispatch table as the other text columns. An unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Password_CD(ByVal value As String,ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same list handling as the other columns: Count must be readable, and zero entries means no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Password_CD_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="Ref_Password_CD"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion. String.Empty is only a placeholder value.
    ''' </summary>
    Public Sub SetWhere_Ref_Password_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Password_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Password_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Password_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on AdminHash_Tx. Only Nothing, empty or whitespace-only input is skipped; any
    ''' other text is passed on untrimmed.
    ''' </summary>
    Public Sub SetWhere_AdminHash_Tx_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains match with the trailing flag.
    ''' </summary>
    Public Sub SetWhere_AdminHash_Tx_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_AdminHash_Tx_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_AdminHash_Tx_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equals, the same call the "ENC" dispatcher code produces.
    ''' </summary>
    Public Sub SetWhere_AdminHash_Tx_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for AdminHash_Tx, with the same codes and the same silent fall-through for
    ''' unknown codes.
    ''' </summary>
    Public Sub SetWhere_AdminHash_Tx(ByVal value As String,ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AdminHash_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' InQuery criterion from a non-empty list. An empty list changes nothing.
    ''' </summary>
    Public Sub SetWhere_AdminHash_Tx_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="AdminHash_Tx"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_AdminHash_Tx_IsNull()
        Me.m_DataQuery.AddCriteria("AdminHash_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IsNotNull criterion.
    ''' </summary>
    Public Sub SetWhere_AdminHash_Tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("AdminHash_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on AdminSalt_Tx. Blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_AdminSalt_Tx_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_AdminSalt_Tx_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Starts-with match with the trailing flag.
    ''' </summary>
    Public Sub SetWhere_AdminSalt_Tx_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_AdminSalt_Tx_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equals, matching the "ENC" dispatch below.
    ''' </summary>
    Public Sub SetWhere_AdminSalt_Tx_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for AdminSalt_Tx. For example, ("ab", "C") adds a flagged Contains, and a
    ''' Nothing option falls to plain equals.
    ''' </summary>
    Public Sub SetWhere_AdminSalt_Tx(ByVal value As String,ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AdminSalt_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' List criterion. It requires a non-Nothing list and ignores an empty one.
    ''' </summary>
    Public Sub SetWhere_AdminSalt_Tx_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="AdminSalt_Tx"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion.
    ''' </summary>
    Public Sub SetWhere_AdminSalt_Tx_IsNull()
        Me.m_DataQuery.AddCriteria("AdminSalt_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_AdminSalt_Tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("AdminSalt_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on AdminFails_Nr, with the same guard as Fails_Nr. "-2" passes as numeric
    ''' and non-zero and adds -2D, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_AdminFails_Nr_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0  Then
            Exit Sub
        End If
        ' Conversion is safe from throwing here because IsNumeric has already accepted the text.
        Me.m_DataQuery.AddCriteria("AdminFails_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero is allowed here, so "0" asks for AdminFails_Nr greater than 0. "2.5" is passed on as
    ''' the text "2.5" with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_AdminFails_Nr_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminFails_Nr", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The list entries are not checked for being numeric before they reach the criterion.
    ''' </summary>
    Public Sub SetWhere_AdminFails_Nr_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="AdminFails_Nr"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull criterion tagged "Decimal". There is no input and no guard.
    ''' </summary>
    Public Sub SetWhere_AdminFails_Nr_IsNull()
        Me.m_DataQuery.AddCriteria("AdminFails_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_AdminFails_Nr_IsNotNull()
        Me.m_DataQuery.AddCriteria("AdminFails_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on AdminRef_Password_CD. Blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_AdminRef_Password_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains match with the trailing flag.
    ''' </summary>
    Public Sub SetWhere_AdminRef_Password_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_AdminRef_Password_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' Ends-with match with the trailing flag.
    ''' </summary>
    Public Sub SetWhere_AdminRef_Password_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equals, as produced by the "ENC" code below.
    ''' </summary>
    Public Sub SetWhere_AdminRef_Password_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for AdminRef_Password_CD. Only "C", "E", "SW", "EW", "ENC", empty or Nothing
    ''' add a criterion.
    ''' </summary>
    Public Sub SetWhere_AdminRef_Password_CD(ByVal value As String,ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' List criterion built through NewQueryCriteria. An empty list is ignored, and a Nothing list
    ''' throws.
    ''' </summary>
    Public Sub SetWhere_AdminRef_Password_CD_IN_List(ByVal values As List(Of String))
        if values.Count > 0
            Dim qc As DataqueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname ="AdminRef_Password_CD"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_AdminRef_Password_CD_IsNull()
        Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IsNotNull criterion.
    ''' </summary>
    Public Sub SetWhere_AdminRef_Password_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("AdminRef_Password_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on AdminUserPwId, with the zero skip of the other number equals setters.
    ''' "17" adds AdminUserPwId = 17D, while "0", blank or non-numeric text adds nothing, so this
    ''' setter cannot search for an id of zero.
    ''' </summary>
    Public Sub SetWhere_AdminUserPwId_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0  Then
            Exit Sub
        End If
        Me.m_DataQuery.AddCriteria("AdminUserPwId", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub


End Class
