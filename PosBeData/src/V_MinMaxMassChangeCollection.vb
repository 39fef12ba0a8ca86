' Keeps a bindable list of V_MinMaxMassChange items in step with the back-end service, using the
' DataManager supplied at construction. Loading by query or by Id empties the list and refills it
' from the DTOs that come back. Update collects every edited, inserted and deleted item into one
' batch and folds the returned DTOs back in by GUID. Every call uses
' DataManager.EmitterDataService when present; otherwise it uses a PosBeServiceClient, which is
' always closed in a Finally block. The load and merge paths create items through
' NewV_MinMaxMassChange, which sets this list as each item's ParentList.
Imports GalriVik
Imports PosCommon
Public Class V_MinMaxMassChangeCollection
    Inherits GalriVik.BindingListView(Of V_MinMaxMassChange)

    Private m_QueryHelper As PosCommon.V_MinMaxMassChangeQueryHelper = New PosCommon.V_MinMaxMassChangeQueryHelper

#Region "Properties"
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#End Region

#Region "PropertiesGUI"

#End Region

#Region "Constructors"
    Public Sub New(ByVal dm As PosBeData.DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, the load, detail and update methods have nothing to call through,
    ''' because each one dereferences m_DataManager.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region "Properites"
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


#End Region

#Region "Methos"
    ''' <summary>
    ''' New rows requested through the list's new-item path are built by the parameterless factory,
    ''' so they start with a fresh GUID and their defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_MinMaxMassChange()
    End Function

    Public Function NewV_MinMaxMassChange() As V_MinMaxMassChange
        Return NewV_MinMaxMassChange(True)
    End Function

    ''' <summary>
    ''' Passing False skips the GUID and the defaults. This suits items that are about to be
    ''' overwritten by LoadDataFromDto.
    ''' </summary>
    Public Function NewV_MinMaxMassChange(ByVal LoadDefaults As Boolean) As V_MinMaxMassChange
        Dim dtoV_MinMaxMassChange As V_MinMaxMassChange = New V_MinMaxMassChange()
        dtoV_MinMaxMassChange.ParentList = Me
        If (LoadDefaults = True) Then
            dtoV_MinMaxMassChange.DtoGUID = Guid.NewGuid()
            dtoV_MinMaxMassChange.LoadDefaults()
        End If
        MyBase.Add(dtoV_MinMaxMassChange)
        Return dtoV_MinMaxMassChange
    End Function


    Public ReadOnly Property Query As PosCommon.V_MinMaxMassChangeQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property


    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim arr As PosCommon.dtoV_MinMaxMassChange()
        ' The emitter returns a sequence that is turned into an array with ToArray, while the
        ' client returns an array directly. Both branches therefore leave arr with the same type.
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arr = m_DataManager.EmitterDataService.GetV_MinMaxMassChanges(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arr = clt.GetV_MinMaxMassChanges(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If
        For Each dtoV_MinMaxMassChange As PosCommon.dtoV_MinMaxMassChange In arr
            Me.NewV_MinMaxMassChange(False).LoadDataFromDto(dtoV_MinMaxMassChange)
        Next
    End Sub

    ''' <summary>
    ''' Works like LoadDataUsingQuery, except that the service is asked for the rows tied to a
    ''' single Id, and those rows replace whatever the list held.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim arr As PosCommon.dtoV_MinMaxMassChange()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arr = m_DataManager.EmitterDataService.GetV_MinMaxMassChangeWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arr = clt.GetV_MinMaxMassChangeWithDetails(Id, m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If
        For Each dtoV_MinMaxMassChange As PosCommon.dtoV_MinMaxMassChange In arr
            Me.NewV_MinMaxMassChange(False).LoadDataFromDto(dtoV_MinMaxMassChange)
        Next
    End Sub

    ''' <summary>
    ''' The batch holds only items with HasChanges or IsInserted set, plus everything in
    ''' DeletedItems. For example, 2 edited items, 0 inserted items and 1 deleted item send 3 DTOs.
    ''' </summary>
    Public Overrides Sub Update()
        Dim arrDto As New List(Of PosCommon.dtoV_MinMaxMassChange)
        arrDto.AddRange(From s As V_MinMaxMassChange In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        arrDto.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim arrResult As PosCommon.dtoV_MinMaxMassChange()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arrResult = m_DataManager.EmitterDataService.UpdateV_MinMaxMassChanges(arrDto.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arrResult = clt.UpdateV_MinMaxMassChanges(arrDto.ToArray(), m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If

        ' Merging the reply lets server-assigned values reach the same item objects that bound
        ' controls already hold.
        Me.MergeDtos(arrResult)
    End Sub
#Region "Protected Methods"

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_MinMaxMassChange())
        For Each dto As PosCommon.dtoV_MinMaxMassChange In dtoList
            Dim entity = dto
            ' For a deleted DTO, only the pending entry in DeletedItems is dropped. For any other
            ' DTO, the matching member is refreshed, or a new member is added for it.
            If entity.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(entity.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(entity.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_MinMaxMassChange
        Dim result As V_MinMaxMassChange = Nothing
        Dim item = From s As V_MinMaxMassChange In Me Where s.DtoGUID = g Select s

        ' The first item with the GUID wins. When no item has it, an item without defaults is
        ' appended so that the merge can load the DTO into it.
        If item IsNot Nothing AndAlso item.Count > 0 Then
            result = item(0)
        Else
            result = Me.NewV_MinMaxMassChange(LoadDefaults:=False)
        End If

        Return result

    End Function
#End Region


    ''' <summary>
    ''' Removes the last item in DeletedItems that has a matching GUID
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Only the last matching entry is removed, and earlier duplicates remain. A GUID that is
        ' not present changes nothing.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim item As V_MinMaxMassChange = Me.DeletedItems(i)
            If item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_MinMaxMassChangeCollection
        ' The clone keeps the same DataManager. Each member's GetClone result is added with Add,
        ' so no new GUID or defaults are applied.
        Dim result As New V_MinMaxMassChangeCollection(Me.m_DataManager)
        For Each bo In Me
            result.Add(bo.GetClone)
        Next
        Return result
    End Function

#End Region


End Class
