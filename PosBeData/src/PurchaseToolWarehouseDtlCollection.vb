' Keeps the warehouse detail rows of one purchase tool item in a bindable list and moves them to
' and from the back end as DTOs. The DataManager comes either from the constructor or from the
' parent item's ParentList. Each load or save uses its EmitterDataService when there is one, and
' otherwise a PosBeServiceClient that is closed after the call. Loads clear the list and append
' one member per returned DTO. Update sends the pending changes, and MergeDtos matches the reply
' back to members by DtoGUID.
Imports System.Data.SqlClient
Imports GalriVik
Imports System.Linq
Imports PosCommon

Public Class PurchaseToolWarehouseDtlCollection
    Inherits GalriVik.BindingListView(Of PurchaseToolWarehouseDtl)

    Private m_QueryHelper As New PurchaseToolWarehouseDtlQueryHelper

    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    ''' <summary>
    ''' Set only by the parent constructor; it is the fallback route to a DataManager.
    ''' </summary>
    Private m_ParentPurchaseToolItemDtl As PurchaseToolItemDtl

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New(ByVal parentO As PurchaseToolItemDtl)
        m_ParentPurchaseToolItemDtl = parentO
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' A DataManager passed to the constructor wins; otherwise the lookup goes through the parent
    ''' item's list. After the parameterless constructor both fields are Nothing, so this getter
    ''' throws NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentPurchaseToolItemDtl.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    ''' <summary>
    ''' Rows added through the binding AddNew path use the defaulting overload, so they get a fresh
    ''' DtoGUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewPurchaseToolWarehouseDtl()
    End Function
    Public Function NewPurchaseToolWarehouseDtl() As PurchaseToolWarehouseDtl
        Return Me.NewPurchaseToolWarehouseDtl(True)
    End Function
    ''' <summary>
    ''' Passing False suits callers that fill the object from a DTO straight away, so no GUID or
    ''' defaults are set. In both cases ParentList is set before Add.
    ''' </summary>
    Public Function NewPurchaseToolWarehouseDtl(ByVal LoadDefaults As Boolean) As PurchaseToolWarehouseDtl
        Dim o As New PurchaseToolWarehouseDtl
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As PurchaseToolWarehouseDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
    ''' <summary>
    ''' ClearItems runs before the fetch, so a call that throws does not bring the earlier rows
    ''' back.
    ''' </summary>
    Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim oDtoList() As dtoPurchaseToolWarehouseDtl

        Dim oEDS As EmitterDataService = DataManager.EmitterDataService
        If oEDS IsNot Nothing Then
            oDtoList = oEDS.GetPurchaseToolWarehouseDtls(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService()
            Try
                oDtoList = svc.GetPurchaseToolWarehouseDtls(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each aDto As dtoPurchaseToolWarehouseDtl In oDtoList
            Me.NewPurchaseToolWarehouseDtl(False).LoadDataFromDto(aDto)
        Next


    End Sub

    ''' <summary>
    ''' Does a query and loads everything including sub-objects
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim oDtoList() As dtoPurchaseToolWarehouseDtl

        Dim oEDS As EmitterDataService = DataManager.EmitterDataService
        If oEDS IsNot Nothing Then
            oDtoList = oEDS.GetPurchaseToolWarehouseDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService()
            Try
                ' CInt rounds half to even (2.5 becomes 2, 3.5 becomes 4) and throws
                ' OverflowException outside the Int32 range. The emitter path gets the Decimal
                ' unchanged.
                oDtoList = svc.GetPurchaseToolWarehouseDtlWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each aDto As dtoPurchaseToolWarehouseDtl In oDtoList
            Me.NewPurchaseToolWarehouseDtl(False).LoadDataFromDto(aDto)
        Next

    End Sub

    ''' <summary>
    ''' The batch holds members with HasChanges or IsInserted, then every DeletedItems entry;
    ''' unchanged members are left out. The batch is sent even when it is empty.
    ''' </summary>
    Public Overrides Sub Update()
        Dim oDtoList As New List(Of dtoPurchaseToolWarehouseDtl)
        oDtoList.AddRange(From s As PurchaseToolWarehouseDtl In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        oDtoList.AddRange(From dBo As PurchaseToolWarehouseDtl In Me.DeletedItems Select dBo.GetDto)
        Dim ret() As dtoPurchaseToolWarehouseDtl

        Dim oEDS As EmitterDataService = DataManager.EmitterDataService
        If oEDS IsNot Nothing Then
            ret = oEDS.UpdatePurchaseToolWarehouseDtls(oDtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService()
            Try
                ret = svc.UpdatePurchaseToolWarehouseDtls(oDtoList.ToArray, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        MergeDtos(ret)
    End Sub

    ''' <summary>
    ''' Example: a reply holding one edited row and one deleted row reloads the edited member in
    ''' place, leaves Count unchanged and removes one DeletedItems entry.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoPurchaseToolWarehouseDtl)
        For Each aDto As dtoPurchaseToolWarehouseDtl In dtoList
            With aDto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(aDto)
                End If

            End With
        Next
    End Sub

    ''' <summary>
    ''' Linear search, and with duplicate GUIDs the first in list order wins. A miss appends a bare
    ''' member (no GUID, no defaults), which the caller then fills from the DTO.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As PurchaseToolWarehouseDtl
        Dim ret As PurchaseToolWarehouseDtl = Nothing
        Dim selection = From s As PurchaseToolWarehouseDtl In Me Where s.DtoGUID = g Select s
        If selection IsNot Nothing AndAlso selection.Count > 0 Then
            ret = selection(0)
        Else
            ret = NewPurchaseToolWarehouseDtl(False)
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Removes at most one entry, the last one with that GUID. An unknown GUID changes nothing.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    Public ReadOnly Property ParentPurchaseToolItem() As PurchaseToolItemDtl
        Get
            Return m_ParentPurchaseToolItemDtl
        End Get
    End Property

End Class
