Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

''' <summary>
''' Holds invoice line items, either loaded through a DataManager or owned by a parent
''' VendorInvoice. Members are matched to server results by DtoGUID, so that value must come back
''' from the server unchanged.
''' </summary>
Public Class VendorInvoiceDtlCollection
    Inherits GalriVik.BindingListView(Of VendorInvoiceDtl)
#Region "Constructors"
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' A collection made here has no DataManager of its own, and the DataManager property finds one
    ''' through the parent.
    ''' </summary>
    Public Sub New(ByVal parentO As VendorInvoice)
        m_ParentVendorInvoice = parentO
    End Sub
    ''' <summary>
    '''Create a collection without a data manager
    ''' </summary>
    ''' <remarks> This is intended for use when the collection will no be saved to the database</remarks>
    Public Sub New()

    End Sub
#End Region
#Region "Variables"
    Private m_QueryHelper As New VendorInvoiceDtlQueryHelper()

    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Private m_ParentVendorInvoice As VendorInvoice
#End Region
#Region "Properties"
    ''' <summary>
    ''' Get the Datamanager associated with this collection.
    ''' </summary>
    ''' <remarks>If the collection is loaded from a parent object, this will trace back to find the owning Datamanager</remarks>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Dim dm As DataManager
            If m_DataManager Is Nothing Then
                ' The parent invoice must already belong to a list. With neither a DataManager nor
                ' a listed parent, this throws NullReferenceException.
                dm = m_ParentVendorInvoice.ParentList.DataManager
            Else
                dm = m_DataManager
            End If
            Return dm
        End Get
    End Property
    ''' <summary>
    '''Get the related parent invoice if this collection belongs to a dtl record
    ''' </summary>
    Public ReadOnly Property ParentVendorInvoice() As VendorInvoice
        Get
            Return m_ParentVendorInvoice
        End Get
    End Property
#Region "Add and insert"
    ''' <summary>
    ''' Rows added through the binding list, such as a grid's new row, get default values and a
    ''' fresh GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewVendorInvoiceDtl()

    End Function
    ''' <summary>
    ''' This adds a member to a collection with default values
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Default values are removed if the DataRowState property is not set to 'Unchanged' </remarks>
    Public Function NewVendorInvoiceDtl() As VendorInvoiceDtl
        Return NewVendorInvoiceDtl(True)
    End Function
    ''' <summary>
    ''' This adds a member to a collection without default values
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Default values are removed if the DataRowState property is not set to 'Unchanged' </remarks>
    Public Function NewVendorInvoiceDtl(ByVal LoadDefaults As Boolean) As VendorInvoiceDtl
        Dim dr As New VendorInvoiceDtl
        ' ParentList is set before Add so the member is already linked when the list reports the
        ' addition.
        dr.ParentList = Me
        If LoadDefaults Then
            ' MergeDtos later uses this new GUID to match this row with its saved result.
            dr.DtoGUID = Guid.NewGuid
            dr.LoadDefaults()
        End If
        Me.Add(dr)
        Return dr
    End Function
#End Region
    ''' <summary>
    '''Use this property to set up Query criteria when forming the Where clause for data retrieval
    ''' </summary>
    Public ReadOnly Property Query() As VendorInvoiceDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    ''' <summary>
    ''' This specfies the desired order for the collection when LoadDataUsingQuery is run
    '''  Sets teh Orderby field for a query. Eg., to order by Name ascending specify "NAME"
    ''' </summary>
    ''' <remarks>Currently only a single field can be specified in the OrderBy clause</remarks>
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
#End Region
#Region "Query Loading"
    ''' <summary>
    '''Loads the vendor invoice detail records that match the query criteria. 
    ''' </summary>
    ''' <remarks>To select records with given criteria, set values in the member <b>Query</b> 
    '''helper object before calling this method </remarks>
    Public Sub LoadDataUsingQuery()
        ' Existing members are dropped first, so a reload replaces the list instead of merging
        ' into it.
        Me.ClearItems()

        Dim dtoList As dtoVendorInvoiceDtl()

        ' The remote service is closed after this one call.
        Dim ps As EmitterDataService = DataManager.EmitterDataService
        If ps IsNot Nothing Then
            dtoList = ps.GetVendorInvoiceDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    dtoList = .GetVendorInvoiceDtls(Query.DataQuery, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto As dtoVendorInvoiceDtl In dtoList
            ' Defaults are off so the DtoGUID and values come only from the loaded DTO.
            NewVendorInvoiceDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    '''Loads a vendor invoice detail and all detail  records for a given record Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim dtoList As dtoVendorInvoiceDtl()

        Dim ps As EmitterDataService = DataManager.EmitterDataService
        If ps IsNot Nothing Then
            dtoList = ps.GetVendorInvoiceDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                ' Convert.ToInt32 rounds a fractional Decimal to the nearest even whole number
                ' (12.5 gives 12) and throws OverflowException outside the Int32 range.
                Try
                    dtoList = .GetVendorInvoiceDtlWithDetails(Convert.ToInt32(Id), DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto As dtoVendorInvoiceDtl In dtoList
            NewVendorInvoiceDtl(False).LoadDataFromDto(dto)
        Next

    End Sub
#End Region
#Region "Update"

    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoVendorInvoiceDtl)
        ' Unchanged members are not sent. Deleted members go from DeletedItems in the same batch,
        ' so one call carries inserts, edits and deletes.
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo As VendorInvoiceDtl In Me.DeletedItems Select dBo.GetDto)

        Dim resultDtos As dtoVendorInvoiceDtl()
        Dim ps As EmitterDataService = DataManager.EmitterDataService
        If ps IsNot Nothing Then
            resultDtos = ps.UpdateVendorInvoiceDtls(dtos.ToArray, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    resultDtos = .UpdateVendorInvoiceDtls(dtos.ToArray, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(resultDtos)
    End Sub


    ' use dtos to update existng in-memory collection.
    Public Sub MergeDtos(ByVal dtoList() As dtoVendorInvoiceDtl)
        For Each dto As dtoVendorInvoiceDtl In dtoList
            ' A deleted result only clears its DeletedItems entry. Any other result reloads the
            ' member with the same GUID, or adds a new member when none matches.
            If dto.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
#End Region
#Region "Utility"
    ''' <summary>
    '''This locates a given member in a collection and  returns the member 
    ''' </summary>
    ''' <param name="g"></param>
    ''' <returns></returns>
    ''' <remarks>If the member isn't found, a new member is added to the collection, and returned</remarks>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As VendorInvoiceDtl
        Dim sel As VendorInvoiceDtl = Nothing
        Dim sList As IEnumerable(Of VendorInvoiceDtl) = From s In Me Where s.DtoGUID = g Select s
        ' When several members share the GUID, the first one is used.
        If sList IsNot Nothing AndAlso sList.Count > 0 Then
            sel = sList(0)
        Else
            sel = Me.NewVendorInvoiceDtl(False)
        End If
        Return sel
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Only one entry is removed, the one with the highest index. An unknown GUID leaves
        ' DeletedItems as it is.
        For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(n).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(n)
                Return
            End If
        Next
    End Sub

#End Region
  End Class
