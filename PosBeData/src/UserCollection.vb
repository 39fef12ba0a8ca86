' Holds the user list's query helper and DataManager, and builds a copy sharing that DataManager
' in which each user is cloned with GetClone.
Imports GalriVik

Partial Public Class UserCollection
    Inherits BindingListView(Of User)


#Region " Private Variables "
    Private m_QueryHelper As New PosCommon.UserQueryHelper
    Private m_DataManager As DataManager
#End Region

#Region " Clone "
    Public Function GetClone() As UserCollection
        Dim cloneCollection As New UserCollection(m_DataManager)
        For Each item As User In Me
            cloneCollection.Add(item.GetClone)
        Next
        Return cloneCollection
    End Function

#End Region

End Class
