' Holds a bindable list of V_Mfg_Lov items and moves them to and from the back-end service through
' the DataManager passed to the constructor. The load methods clear the list and rebuild it from
' the returned DTOs. Update sends the changed, inserted and deleted items, then merges the
' service's reply back into the list by GUID. Each service call goes to
' DataManager.EmitterDataService when it is set, and otherwise to a PosBeServiceClient that is
' closed after the call. Items built by the load and merge paths come from NewV_Mfg_Lov, which
' makes this list their parent.
Imports GalriVik
Imports PosCommon
Public Class V_Mfg_LovCollection
    Inherits GalriVik.BindingListView(Of V_Mfg_Lov)

    Private m_QueryHelper As PosCommon.V_Mfg_LovQueryHelper = New PosCommon.V_Mfg_LovQueryHelper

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
    ''' Leaves m_DataManager as Nothing, and the DataManager property has no setter. Because every
    ''' load and update method reads m_DataManager, only lists built with the other constructor can
    ''' reach the service.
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
    ''' Rows created through the list's own new-item path go through the parameterless factory, so
    ''' each one gets a fresh GUID and its defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Mfg_Lov()
    End Function

    Public Function NewV_Mfg_Lov() As V_Mfg_Lov
        Return NewV_Mfg_Lov(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults set to False, the item gets no GUID and no defaults. The load and merge
    ''' paths use this form because they fill the item from a DTO right afterwards.
    ''' </summary>
    Public Function NewV_Mfg_Lov(ByVal LoadDefaults As Boolean) As V_Mfg_Lov
        Dim dtoV_Mfg_Lov As V_Mfg_Lov = New V_Mfg_Lov()
        dtoV_Mfg_Lov.ParentList = Me
        If (LoadDefaults = True) Then
            dtoV_Mfg_Lov.DtoGUID = Guid.NewGuid()
            dtoV_Mfg_Lov.LoadDefaults()
        End If
        MyBase.Add(dtoV_Mfg_Lov)
        Return dtoV_Mfg_Lov
    End Function


    Public ReadOnly Property Query As PosCommon.V_Mfg_LovQueryHelper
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

    ''' <summary>
    ''' Replaces the current items with the rows that match Query.DataQuery. The Finally block
    ''' closes the client even if the call throws, and arr is only walked after a call has returned.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim arr As PosCommon.dtoV_Mfg_Lov()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arr = m_DataManager.EmitterDataService.GetV_Mfg_Lovs(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arr = clt.GetV_Mfg_Lovs(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If
        For Each dtoV_Mfg_Lov As PosCommon.dtoV_Mfg_Lov In arr
            Me.NewV_Mfg_Lov(False).LoadDataFromDto(dtoV_Mfg_Lov)
        Next
    End Sub

    ''' <summary>
    ''' Follows the same flow as LoadDataUsingQuery, but asks the service for the rows that belong
    ''' to one Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim arr As PosCommon.dtoV_Mfg_Lov()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arr = m_DataManager.EmitterDataService.GetV_Mfg_LovWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arr = clt.GetV_Mfg_LovWithDetails(Id, m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If
        For Each dtoV_Mfg_Lov As PosCommon.dtoV_Mfg_Lov In arr
            Me.NewV_Mfg_Lov(False).LoadDataFromDto(dtoV_Mfg_Lov)
        Next
    End Sub

    ''' <summary>
    ''' For example, with one edited item, one inserted item, one untouched item and one entry in
    ''' DeletedItems, three DTOs are sent and the untouched item is skipped. The reply is merged
    ''' instead of reloaded, so the existing item objects are updated in place.
    ''' </summary>
    Public Overrides Sub Update()
        Dim arrDto As New List(Of PosCommon.dtoV_Mfg_Lov)
        arrDto.AddRange(From s As V_Mfg_Lov In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        arrDto.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim arrResult As PosCommon.dtoV_Mfg_Lov()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arrResult = m_DataManager.EmitterDataService.UpdateV_Mfg_Lovs(arrDto.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arrResult = clt.UpdateV_Mfg_Lovs(arrDto.ToArray(), m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If

        Me.MergeDtos(arrResult)
    End Sub
#Region "Protected Methods"

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_Mfg_Lov())
        ' A DTO flagged as deleted only clears its entry from DeletedItems. Every other DTO
        ' overwrites the item with the same GUID, or becomes a new item if no item has that GUID.
        For Each dto As PosCommon.dtoV_Mfg_Lov In dtoList
            Dim entity = dto
            If entity.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(entity.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(entity.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Mfg_Lov
        Dim result As V_Mfg_Lov = Nothing
        Dim item = From s As V_Mfg_Lov In Me Where s.DtoGUID = g Select s

        ' If several items share the GUID, the first one is returned. If none has it, an empty
        ' item is appended and returned for the caller to fill.
        If item IsNot Nothing AndAlso item.Count > 0 Then
            result = item(0)
        Else
            result = Me.NewV_Mfg_Lov(LoadDefaults:=False)
        End If

        Return result

    End Function
#End Region


    ''' <summary>
    ''' Removes the last item in DeletedItems that has a matching GUID
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' The loop stops after one removal, so older entries with the same GUID stay. If nothing
        ' matches, DeletedItems is left unchanged.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim item As V_Mfg_Lov = Me.DeletedItems(i)
            If item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this list's DataManager. Items are added with Add rather than through the
    ''' factory, so the clones get no new GUID and no defaults.
    ''' </summary>
    Public Function GetClone() As V_Mfg_LovCollection
        Dim result As New V_Mfg_LovCollection(Me.m_DataManager)
        For Each bo In Me
            result.Add(bo.GetClone)
        Next
        Return result
    End Function

#End Region


End Class
