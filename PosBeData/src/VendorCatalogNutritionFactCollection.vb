' Keeps a bindable list of VendorCatalogNutritionFact objects in step with a data service. It uses
' DataManager.EmitterDataService when that is set, and otherwise a PosBeServiceClient that is
' closed after each call. Loads replace the list with items built from DTOs. Update sends changed,
' inserted and deleted items in one batch and merges the result back by DtoGUID. GetClone copies
' items property by property rather than through an item clone method.
Imports FileHelpers
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel
Imports System.Reflection

Public Class VendorCatalogNutritionFactCollection
    Inherits BindingListView(Of VendorCatalogNutritionFact)

    Private m_QueryHelper As New VendorCatalogNutritionFactQueryHelper

    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        MyBase.new()
        m_DataManager = dm
    End Sub

    Sub New()
        MyBase.new()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' A bound grid adding a row comes here, so new rows get a fresh DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewVendorCatalogNutritionFact()
    End Function

    Public Function NewVendorCatalogNutritionFact() As VendorCatalogNutritionFact
        Return NewVendorCatalogNutritionFact(True)
    End Function

    ''' <summary>
    ''' Add runs before the item is returned, so the caller's item is already in the list while the
    ''' caller fills it.
    ''' </summary>
    Public Function NewVendorCatalogNutritionFact(ByVal LoadDefaults As Boolean) As VendorCatalogNutritionFact
        Dim dBo As New VendorCatalogNutritionFact
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As VendorCatalogNutritionFactQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim eSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim objs As dtoVendorCatalogNutritionFact()
        ' The emitter path needs no Close, and its result goes through ToArray to become the array
        ' the loop below reads; only the client path closes in Finally.
        If eSvc IsNot Nothing Then
            objs = eSvc.GetVendorCatalogNutritionFacts(Query.DataQuery(), m_DataManager.UserAuth).ToArray
        Else
            Dim bSvc As PosBeServiceClient = m_DataManager.DataService
            Try
                objs = bSvc.GetVendorCatalogNutritionFacts(Query.DataQuery(), m_DataManager.UserAuth)
            Finally
                bSvc.Close()
            End Try
        End If

        For Each dtodBo In objs
            Me.NewVendorCatalogNutritionFact(False).LoadDataFromDto(dtodBo)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim eSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim objs As dtoVendorCatalogNutritionFact()
        If eSvc IsNot Nothing Then
            ' Id goes to the emitter unchanged, while the client path narrows it with CInt, which
            ' rounds to even, so 2.5 becomes 2 and 3.5 becomes 4.
            objs = eSvc.GetVendorCatalogNutritionFactWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim bSvc As PosBeServiceClient = m_DataManager.DataService
            Try
                objs = bSvc.GetVendorCatalogNutritionFactWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                bSvc.Close()
            End Try
        End If

        For Each dtodBo In objs
            Me.NewVendorCatalogNutritionFact(False).LoadDataFromDto(dtodBo)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim prods As New List(Of dtoVendorCatalogNutritionFact)
        prods.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        prods.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim ml As dtoVendorCatalogNutritionFact()
        If eSvc IsNot Nothing Then
            ml = eSvc.UpdateVendorCatalogNutritionFacts(prods.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim bSvc As PosBeServiceClient = m_DataManager.DataService
            Try
                ml = bSvc.UpdateVendorCatalogNutritionFacts(prods.ToArray, m_DataManager.UserAuth)
            Finally
                bSvc.Close()
            End Try
        End If
        ' Merging the returned DTOs lets the returned values refresh the local items.
        MergeDtos(ml)

    End Sub

    Public Overloads Sub MergeDtos(dtoList() As dtoVendorCatalogNutritionFact)
        For Each dtodBo In dtoList
            Dim qbo As dtoVendorCatalogNutritionFact = dtodBo
            If qbo.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(qbo.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(qbo.DtoGUID).LoadDataFromDto(dtodBo)
            End If

        Next
    End Sub

    ''' <summary>
    ''' The query is deferred, so Count and items(0) each walk the list. With duplicate GUIDs the
    ''' first in list order wins; when none match, a blank member is appended for the caller to
    ''' fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As VendorCatalogNutritionFact
        Dim prod As VendorCatalogNutritionFact = Nothing
        Dim items As IEnumerable(Of VendorCatalogNutritionFact) = (From s In Me Where s.DtoGUID = g Select s)
        If items IsNot Nothing AndAlso items.Count > 0 Then
            prod = items(0)
        Else
            prod = Me.NewVendorCatalogNutritionFact(False)
        End If
        Return prod
    End Function

    ''' <summary>
    ''' Scans from the end and stops at the first hit, so only one entry is removed even if several
    ''' share the GUID; exiting right after RemoveAt keeps the index valid.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As VendorCatalogNutritionFactCollection
        Dim clones As VendorCatalogNutritionFactCollection = New VendorCatalogNutritionFactCollection(m_DataManager)
        ' Descriptors are read once from a throwaway instance and reused for every item.
        Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(New VendorCatalogNutritionFact)

        For Each prod In Me
            ' The clone is created with defaults and a fresh GUID, and every listed property is
            ' then copied over it. Any property TypeDescriptor lists ends up matching the source,
            ' and the rest keep their defaults.
            Dim clone As VendorCatalogNutritionFact = clones.NewVendorCatalogNutritionFact()
            For Each pd As PropertyDescriptor In props
                pd.SetValue(clone, pd.GetValue(prod))
            Next
        Next
        Return clones
    End Function
End Class
