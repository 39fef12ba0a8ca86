' Adds filter criteria on two text columns, RemoteMobileOrCloudUser_YN and RequireLotTracking_YN,
' to the query held in the inherited m_DataQuery. Each call appends one condition, so several
' calls build up in the same query. Single-value setters skip Nothing, empty or whitespace-only
' input, and the option-driven setters map a short code to an operator. The IN-list setters build
' their criterion through DataQuery.NewQueryCriteria rather than AddCriteria.
Imports GalriVik

Partial Public Class V_UserQueryHelper
    Inherits BaseQueryHelper

#Region "RemoteMobileOrCloudUser_YN"

    Public Sub SetWhere_RemoteMobileOrCloudUser_YN(value As String, QueryOption As String)
        ' Trim is used only for this test; a value such as " Y " is passed on untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_IN_List(values As List(Of String))
        ' A Nothing list raises an exception at Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "RemoteMobileOrCloudUser_YN"
            crit.op = DataqueryOps.InQuery
            ' The caller's list object is assigned, not copied, so later changes to that list
            ' change this criterion's values.
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_IsNull()
        ' Takes no caller value; String.Empty fills the value argument and the Isnull operator
        ' sets the condition.
        Me.m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", String.Empty, "String", DataqueryOps.Isnull)
    End Sub
    Public Sub SetWhere_RemoteMobileOrCloudUser_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", String.Empty, "String", DataqueryOps.IsNotnull)
    End Sub
#End Region

#Region "RequireLotTracking_YN"

    ''' <summary>
    ''' Passes no trailing True, unlike EqualsNoCase below, which otherwise adds the same _Equals
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_RequireLotTracking_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_RequireLotTracking_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_RequireLotTracking_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_RequireLotTracking_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatch as SetWhere_RemoteMobileOrCloudUser_YN; for example ("Y", "SW") adds
    ''' StartsWith with True, while ("Y", "") adds _Equals without it.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the RemoteMobileOrCloudUser_YN IN-list setter with only the column name changed.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "RequireLotTracking_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_RequireLotTracking_YN_IsNull()
        Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", String.Empty, "String", DataqueryOps.Isnull)
    End Sub
    ''' <summary>
    ''' Takes no arguments, so every call adds another IsNotnull criterion, repeated calls included.
    ''' </summary>
    Public Sub SetWhere_RequireLotTracking_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("RequireLotTracking_YN", String.Empty, "String", DataqueryOps.IsNotnull)
    End Sub
#End Region

End Class
