' Keeps a bindable list of WebIntegration objects in step with a remote data service. Every call
' opens a DataService client from DataManager and closes it in a Finally block. Loading clears and
' refills the list from the returned DTOs, and Update sends changed, inserted and deleted items
' together. MergeDtos then applies the results by DtoGUID.
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

Public Class WebIntegrationCollection
    Inherits BindingListView(Of WebIntegration)
    Dim m_QueryHelper As New WebIntegrationQueryHelper
    Dim m_OrderByField As String = ""


    ''' <summary>
    ''' Set only through the DataManager constructor; the loaders and Update dereference it.
    ''' </summary>
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Standard constructor will load the datamanager automatically
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager

        End Get
    End Property

    ''' <summary>
    ''' Routes the list's add-new path through NewWebIntegration, giving the new row a GUID and
    ''' defaults.
    ''' </summary>
    Protected Overloads Overrides Function AddNewCore() As Object
        Return NewWebIntegration()
    End Function

    Public Function NewWebIntegration() As WebIntegration
        Return NewWebIntegration(True)

    End Function

    ''' <summary>
    ''' False leaves the item without a GUID or defaults so that LoadDataFromDto can fill it. The
    ''' item is added before it is returned.
    ''' </summary>
    Public Function NewWebIntegration(ByVal LoadDefaults As Boolean) As WebIntegration
        Dim obj As New WebIntegration
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid
            obj.LoadDefaults()


        End If

        Me.Add(obj)
        Return obj
    End Function


    Public ReadOnly Property Query() As WebIntegrationQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Clears first, so each load replaces the list.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        ClearItems()

        Dim client = m_DataManager.DataService()
        ' If the call throws, Finally closes the client and the exception propagates, so the loop
        ' never sees the Nothing value.
        Dim dtoList As PosCommon.dtoWebIntegration() = Nothing
        Try
            dtoList = client.GetWebIntegrations(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try
        For Each dto As dtoWebIntegration In dtoList
            NewWebIntegration(False).LoadDataFromDto(dto)
        Next
    End Sub

    Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ClearItems()

        Dim client = m_DataManager.DataService()
        Dim dtoList As PosCommon.dtoWebIntegration() = Nothing
        Try
            dtoList = client.GetWebIntegrationWithDetails(Id, m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try
        For Each dto As dtoWebIntegration In dtoList
            NewWebIntegration(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Sends changed or inserted items plus every DeletedItems entry in one call.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoWebIntegration)
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())

        Dim client = m_DataManager.DataService()
        Dim resultList As PosCommon.dtoWebIntegration() = Nothing
        Try
            resultList = client.UpdateWebIntegrations(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try

        MergeDtos(resultList)
    End Sub

    ''' <summary>
    ''' For example, a deleted result with GUID B removes B from DeletedItems, while a result with
    ''' GUID A reloads the item holding A, or a new item when none holds it.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As dtoWebIntegration)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)

                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As WebIntegration
        Dim rtn As WebIntegration = Nothing
        ' The first matching item is used; with no match, an empty item is appended.
        Dim qry As IEnumerable(Of WebIntegration) = From s In Me Where s.DtoGUID = g Select s
        If qry IsNot Nothing AndAlso qry.Count > 0 Then
            rtn = qry(0)
        Else
            rtn = NewWebIntegration(False)
        End If
        Return rtn
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Searches backwards and removes only the last entry with that GUID.
        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clones are added straight to a copy that shares this DataManager, with no new GUIDs.
    ''' </summary>
    Public Function GetClone() As WebIntegrationCollection
        Dim lReturn As New WebIntegrationCollection(m_DataManager)
        For Each x As WebIntegration In Me
            lReturn.Add(x.GetClone())

        Next
        Return lReturn
    End Function

End Class
