''' <summary>
''' Answers permission checks for the current user against that user's active security objects. The
''' objects are loaded lazily on the first check and cached for the life of the instance. While no
''' user is set, loading does nothing, every check returns False, and the next check tries to load
''' again.
''' </summary>
Public Class Secure

    Private m_SecurityObjects As SecurityObjectCollection
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        Me.m_DataManager = dm
    End Sub

    Public Sub LoadSettings()
        If Me.m_DataManager.UserInfo IsNot Nothing Then
            m_SecurityObjects = New SecurityObjectCollection(Me.m_DataManager)
            ' Only active rows for the current user are loaded.
            m_SecurityObjects.Query.SetWhere_Activ_YN_Equals("Y")
            m_SecurityObjects.Query.SetWhere_User_ID_Equals(Me.m_DataManager.UserInfo.UserId)
            m_SecurityObjects.LoadDataUsingQuery()
        End If
    End Sub

    Public Function IsUserValid(ByVal FormName As String, ByVal Action As String) As Boolean
        If m_SecurityObjects Is Nothing Then LoadSettings()
        If m_SecurityObjects Is Nothing Then Return False
        For Each so As SecurityObject In m_SecurityObjects
            ' Form names compare case-insensitively, while the action code's string form must
            ' match exactly.
            If so.ObjectName.ToUpper = FormName.ToUpper AndAlso so.Ref_User_Action_CD.ToString = Action AndAlso so.Activ_YN = "Y" Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function IsUserValidForDept(ByVal FormName As String, ByVal Action As String, ByVal DeptID As Integer?) As Boolean
        If m_SecurityObjects Is Nothing Then LoadSettings()
        If m_SecurityObjects Is Nothing Then Return False
        For Each so As SecurityObject In m_SecurityObjects
            ' A Nothing or zero department falls back to the same form-name match as IsUserValid.
            If DeptID Is Nothing OrElse DeptID = 0 Then
                If so.ObjectName.ToUpper = FormName.ToUpper AndAlso so.Ref_User_Action_CD.ToString = Action AndAlso so.Activ_YN = "Y" Then
                    Return True
                End If
            Else
                ' With a department given, the form name is ignored; valid is Boolean?, so a
                ' comparison that yields Nothing fails the = True test and that row does not
                ' match.
                Dim valid As Boolean? = (so.Dept_ID = DeptID) AndAlso (so.Ref_User_Action_CD.ToString = Action)
                If (valid = True) AndAlso (so.Activ_YN = "Y") Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

End Class
