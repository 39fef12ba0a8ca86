' Adds filter conditions on three text columns (Terms_Name_TX, CustsGroup and
' Ref_Kitchen_Status_CD) to the query builder m_DataQuery. Each column gets the same set of
' setters: fixed-operator methods, a dispatcher that picks the operator from a short option code,
' an IN-list builder, and IsNull/IsNotNull checks. Every value setter ignores a Nothing or blank
' value. The shown methods only append criteria and never remove them, so repeated calls stack
' further conditions on the same query.
Imports GalriVik

Partial Public Class InvoiceQueryHelper
    Inherits BaseQueryHelper

#Region "   Query Info.set property"

    ''' <summary>
    ''' Maps the option code to an operator. "C" means Contains, "E" or "" means Equals, "SW" means
    ''' Startswith, "EW" means EndsWith, and "ENC" means Equals with the extra True argument. Any
    ''' other code, such as "X", adds nothing. The match is an exact, case-sensitive string
    ''' comparison, so "c" also adds nothing.
    ''' </summary>
    Sub SetWhere_Terms_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank test uses a trimmed copy, but the untrimmed value is what gets stored. "  " is
        ' skipped, while " ab " is added with its spaces intact.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A list with no entries does nothing, and a list that is Nothing throws on .Count. Otherwise
    ''' it fills a new criteria object with the column name, the InQuery operator and the caller's
    ''' list.
    ''' </summary>
    Sub SetWhere_Terms_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            aCriteria.colname = "Terms_Name_TX"
            aCriteria.op = DataqueryOps.InQuery
            aCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The value argument is just an empty string, since IsNull and IsNotNull compare against no
    ''' value.
    ''' </summary>
    Sub SetWhere_Terms_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Terms_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '' CustsGroup
    Sub SetWhere_CustsGroup_Equals(ByVal value As String)
        ' Equals passes no fifth argument to AddCriteria. The Contains, StartsWith, EndsWith and
        ' EqualsNoCase setters all pass True.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    Sub SetWhere_CustsGroup_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Sub SetWhere_CustsGroup_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Sub SetWhere_CustsGroup_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Sub SetWhere_CustsGroup_EqualsNoCase(ByVal value As String)
        ' Uses the same _Equals operator as SetWhere_CustsGroup_Equals, and differs only by the
        ' True argument. It is the fixed-operator form of the "ENC" option.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option-code mapping as SetWhere_Terms_Name_TX. For example, ("North", "SW")
    ''' adds a Startswith criterion on CustsGroup, and ("North", "") adds a plain Equals.
    ''' </summary>
    Sub SetWhere_CustsGroup(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same contract as the Terms_Name_TX list setter: an empty list is ignored, and Nothing raises
    ''' an exception before any criterion is built.
    ''' </summary>
    Sub SetWhere_CustsGroup_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            aCriteria.colname = "CustsGroup"
            aCriteria.op = DataqueryOps.InQuery
            aCriteria.StaticInValues = values
        End If
    End Sub
    Sub SetWhere_CustsGroup_IsNull()
        m_DataQuery.AddCriteria("CustsGroup", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_CustsGroup_IsNotNull()
        m_DataQuery.AddCriteria("CustsGroup", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '' Ref_Kitchen_Status_CD
    Sub SetWhere_Ref_Kitchen_Status_CD_Equals(ByVal value As String)
        ' Blank input is skipped here exactly as in the other setters, so passing "" cannot be
        ' used to filter for empty codes. Use SetWhere_Ref_Kitchen_Status_CD_IsNull for missing
        ' values instead.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    Sub SetWhere_Ref_Kitchen_Status_CD_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Sub SetWhere_Ref_Kitchen_Status_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Sub SetWhere_Ref_Kitchen_Status_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Sub SetWhere_Ref_Kitchen_Status_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the other dispatchers. Because "E" and "" are tested before "ENC", the
    ''' empty code never reaches the True-flagged Equals.
    ''' </summary>
    Sub SetWhere_Ref_Kitchen_Status_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion on Ref_Kitchen_Status_CD from the given list, and skips an empty
    ''' list.
    ''' </summary>
    Sub SetWhere_Ref_Kitchen_Status_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            aCriteria.colname = "Ref_Kitchen_Status_CD"
            aCriteria.op = DataqueryOps.InQuery
            aCriteria.StaticInValues = values
        End If
    End Sub
    Sub SetWhere_Ref_Kitchen_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unlike the value setters, this adds its criterion unconditionally on every call.
    ''' </summary>
    Sub SetWhere_Ref_Kitchen_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
