' Keeps a bindable list of RefPOSAdminSetting objects in step with the backend through PosCommon
' DTOs. Query loads and updates use the DataManager's EmitterDataService when it is set, otherwise
' a PosBeServiceClient that is closed afterwards. Loads clear the list and rebuild it from DTOs
' with NewRefPOSAdminSetting(False) and LoadDataFromDto. Update sends changed and deleted items,
' and MergeDtos reconciles the reply by DtoGUID.
Imports PosCommon
Imports System.ComponentModel
Public Class RefPOSAdminSettingCollection
    Inherits GalriVik.BindingListView(Of RefPOSAdminSetting)
    Public Sub New()

    End Sub
    ''' <summary>
    ''' m_DataManager is dereferenced by loading and Update, so those calls require a collection
    ''' built with this overload.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        MyBase.new()
        m_DataManager = dm
    End Sub

    Private m_QueryHelper As New RefPOSAdminSettingQueryHelper
    ''' <summary>
    ''' Starts as Name_TX here, while the sibling collections start empty; this class itself only
    ''' stores and exposes it.
    ''' </summary>
    Private m_OrderByField As String = "Name_TX"

    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Binding-list additions get a new GUID and defaults through the True overload.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefPOSAdminSetting()
    End Function

    Public Function NewRefPOSAdminSetting() As RefPOSAdminSetting
        Return NewRefPOSAdminSetting(True)
    End Function
    ''' <summary>
    ''' False leaves GUID and defaults unset for members that a DTO will fill; ParentList is
    ''' assigned before Add.
    ''' </summary>
    Public Function NewRefPOSAdminSetting(LoadDefaults As Boolean) As RefPOSAdminSetting
        Dim RV As New RefPOSAdminSetting
        RV.ParentList = Me
        If LoadDefaults Then
            RV.DtoGUID = System.Guid.NewGuid
            RV.LoadDefaults()
        End If
        Me.Add(RV)
        Return RV
    End Function

    Public ReadOnly Property Query() As RefPOSAdminSettingQueryHelper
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
    ''' Clearing happens before the fetch, so if the service throws the list stays empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoRefPOSAdminSetting

        Dim dmes As EmitterDataService = m_DataManager.EmitterDataService
        If Not dmes Is Nothing Then
            dtos = dmes.GetRefPOSAdminSettings(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ic As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ic.GetRefPOSAdminSettings(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ic.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewRefPOSAdminSetting(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Always goes through the service client, even when an EmitterDataService is available.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()
        Dim ic As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As PosCommon.dtoRefPOSAdminSetting = Nothing
        Try
            dtos = ic.GetRefPOSAdminSettingWithDetails(Id, m_DataManager.UserAuth)
        Finally
            ic.Close()
        End Try
        For Each dto In dtos
            Me.NewRefPOSAdminSetting(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Unchanged members are not sent; the batch holds members with HasChanges or IsInserted plus
    ''' every pending deletion.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefPOSAdminSetting)
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim dtos() As PosCommon.dtoRefPOSAdminSetting

        Dim dmes As EmitterDataService = m_DataManager.EmitterDataService
        If Not dmes Is Nothing Then
            dtos = dmes.UpdateRefPOSAdminSettings(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else

            Dim ic As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ic.UpdateRefPOSAdminSettings(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ic.Close()
            End Try
        End If

        MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' IsDeleted DTOs remove the matching pending deletion; the rest refresh the member with the
    ''' same GUID or become new members.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefPOSAdminSetting)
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

    ''' <summary>
    ''' Evaluates the query for Count and again for the index; the first member with the GUID is
    ''' returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefPOSAdminSetting
        Dim RV As RefPOSAdminSetting = Nothing
        Dim rl = From s In Me Where s.DtoGUID = g Select s
        If Not rl Is Nothing AndAlso rl.Count > 0 Then
            RV = rl(0)
        Else
            RV = NewRefPOSAdminSetting(False)
        End If
        Return RV
    End Function

    ''' <summary>
    ''' Backward scan that removes one matching pending deletion and then stops.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this DataManager and fills itself with each item's GetClone.
    ''' </summary>
    Public Function GetClone() As RefPOSAdminSettingCollection
        Dim RV As New RefPOSAdminSettingCollection(m_DataManager)
        For Each r As RefPOSAdminSetting In Me
            RV.Add(r.GetClone)
        Next
        Return RV
    End Function
End Class
