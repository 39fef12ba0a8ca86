' Keeps a bindable list of V_VendorCatalogHeader records in step with the PosBeServiceClient data
' service, using DtoGUID as the key between local items and transfer objects. Loading clears the
' list and rebuilds it from the DTOs the service returns. Update sends changed, inserted and
' deleted items and then hands the service's reply to MergeDtos. That reply either drops entries
' from DeletedItems or refreshes and adds live items. A DataManager must be supplied through the
' constructor before loading or updating, because every service call goes through it.
Imports GalriVik
Imports PosCommon
Imports System.Data.SqlDbType
Imports System.Collections.Generic
Imports System.Linq
Imports PosBeData.MultiTenantUtilities

Public Class V_VendorCatalogHeaderCollection : Inherits BindingListView(Of V_VendorCatalogHeader)

    Private m_QueryHelper As New V_VendorCatalogHeaderQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Supplies the service client and user credentials; it stays Nothing when the parameterless
    ''' constructor is used.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        Me.New()
        Me.m_DataManager = dm
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items the binding list creates by itself go through the defaulting path, so each one gets a
    ''' fresh GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_VendorCatalogHeader()
    End Function


    Public Function NewV_VendorCatalogHeader() As V_VendorCatalogHeader
        Return Me.NewV_VendorCatalogHeader(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the GUID and values stay unset, because the caller is expected to
    ''' fill them from a DTO. The item is linked to this list and added before it is returned.
    ''' </summary>
    Public Function NewV_VendorCatalogHeader(ByVal LoadDefaults As Boolean) As V_VendorCatalogHeader
        Dim obj As New V_VendorCatalogHeader
        obj.ParentList = Me

        If LoadDefaults Then
            obj.DtoGUID = Guid.NewGuid
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function
    Public ReadOnly Property Query() As V_VendorCatalogHeaderQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' The list is cleared before the call, so if the service throws, the list is left empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.Clear()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoV_VendorCatalogHeader


        Try
            dtoList = ws.GetV_VendorCatalogHeaders(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        For Each Dto As PosCommon.dtoV_VendorCatalogHeader In dtoList
            Me.NewV_VendorCatalogHeader(False).LoadDataFromDto(Dto)
        Next
    End Sub
    ''' <summary>
    ''' Works like LoadDataUsingQuery, but fetches by Id through the with-details service call.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.Clear()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoV_VendorCatalogHeader

        Try
            dtoList = ws.GetV_VendorCatalogHeaderWithDetails(Id, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        For Each Dto As PosCommon.dtoV_VendorCatalogHeader In dtoList
            Me.NewV_VendorCatalogHeader(False).LoadDataFromDto(Dto)
        Next
    End Sub

    ''' <summary>
    ''' The payload holds changed or inserted live items plus every entry in DeletedItems, so the
    ''' service sees removals too.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_VendorCatalogHeader)
        dtoList.AddRange((From s As V_VendorCatalogHeader In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo As V_VendorCatalogHeader In Me.DeletedItems Select dBo.GetDto))

        Dim ws As PosBeServiceClient = m_DataManager.DataService

        Dim updatedDtos As PosCommon.dtoV_VendorCatalogHeader() = Nothing
        Try
            updatedDtos = ws.UpdateV_VendorCatalogHeaders(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        'Merge updated Dtos back into Collection
        MergeDtos(updatedDtos)

    End Sub
    ''' <summary>
    ''' A DTO flagged IsDeleted only clears the matching pending deletion. Any other DTO overwrites
    ''' the live item with the same GUID, or becomes a new item when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_VendorCatalogHeader)

        For Each Dto As PosCommon.dtoV_VendorCatalogHeader In dtoList
            With Dto
                If .IsDeleted = True Then
                    'Remove the item from the Deleted Items collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)
                End If
            End With
        Next

    End Sub
    ''' <summary>
    ''' Returns the first item with GUID g. For example, if no item carries g, an undefaulted item
    ''' is appended and returned, so merged rows the service created still end up in the list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_VendorCatalogHeader
        Dim retList As IEnumerable(Of V_VendorCatalogHeader)
        retList = (From s As V_VendorCatalogHeader In Me Where s.DtoGUID = g Select s)
        Dim retObj As V_VendorCatalogHeader = Nothing
        If Not retList Is Nothing AndAlso retList.Count > 0 Then
            retObj = retList(0)
        Else
            retObj = Me.NewV_VendorCatalogHeader(False)
        End If
        Return retObj
    End Function
    ''' <summary>
    ''' Scans from the end and removes only the first match it finds, then stops.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For d As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(d).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(d)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this list's DataManager and holds a clone of each current item; DeletedItems
    ''' is not carried over.
    ''' </summary>
    Public Function GetClone() As V_VendorCatalogHeaderCollection
        Dim retCollection As New V_VendorCatalogHeaderCollection(Me.m_DataManager)

        For Each obj As V_VendorCatalogHeader In Me
            retCollection.Add(obj.GetClone)
        Next

        Return retCollection
    End Function

End Class
