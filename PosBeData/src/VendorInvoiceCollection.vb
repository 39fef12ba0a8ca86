Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

''' <summary>
''' Holds vendor invoices loaded from and saved through the DataManager's data services. Members are
''' matched to server results by DtoGUID, so that value must come back from the server unchanged.
''' </summary>
Public Class VendorInvoiceCollection
    Inherits GalriVik.BindingListView(Of VendorInvoice)
#Region "Constructors"
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    '''Create a collection without a data manager
    ''' </summary>
    ''' <remarks> This is intended for use when the collection will no be saved to the database</remarks>
    Public Sub New()

    End Sub
#End Region
#Region "Variables"
    Private m_QueryHelper As New VendorInvoiceQueryHelper()

    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

#End Region
#Region "Properties"
    ''' <summary>
    ''' Get the Datamanager associated with this collection
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#Region "Add and insert"
    ''' <summary>
    ''' Rows added through the binding list, such as a grid's new row, get default values and a
    ''' fresh GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewVendorInvoice()

    End Function
    ''' <summary>
    ''' This adds a member to a collection with default values
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Default values are removed if the DataRowState property is not set to 'Unchanged' </remarks>
    Public Function NewVendorInvoice() As VendorInvoice
        Return NewVendorInvoice(True)
    End Function
    ''' <summary>
    ''' This adds a member to a collection without default values
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Default values are removed if the DataRowState property is not set to 'Unchanged' </remarks>
    Public Function NewVendorInvoice(ByVal LoadDefaults As Boolean) As VendorInvoice
        Dim dr As New VendorInvoice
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
    Public ReadOnly Property Query() As VendorInvoiceQueryHelper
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
    '''Loads the vendor invoices that match the query criteria. 
    ''' </summary>
    ''' <remarks>To select records with given criteria, set values in the member <b>Query</b> 
    '''helper object before calling this method </remarks>
    Public Sub LoadDataUsingQuery()
        ' Existing members are dropped first, so a reload replaces the list instead of merging
        ' into it.
        Me.ClearItems()

        Dim dtoList As dtoVendorInvoice()

        ' The emitter service is used when present; otherwise the remote service is called and
        ' closed after this one call. Both paths need a DataManager, so a collection made with the
        ' parameterless constructor cannot load or save.
        Dim ps As EmitterDataService = m_DataManager.EmitterDataService
        If ps IsNot Nothing Then
            dtoList = ps.GetVendorInvoices(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    dtoList = .GetVendorInvoices(Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto As dtoVendorInvoice In dtoList
            ' Defaults are off so the DtoGUID and values come only from the loaded DTO.
            NewVendorInvoice(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Loads a vendor invoice and all its detail  records for a given record Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim dtoList As dtoVendorInvoice()

        Dim ps As EmitterDataService = m_DataManager.EmitterDataService
        If ps IsNot Nothing Then
            dtoList = ps.GetVendorInvoiceWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                ' The remote service takes an Integer id. Convert.ToInt32 rounds a fractional
                ' Decimal to the nearest even whole number (12.5 gives 12, 13.5 gives 14) and
                ' throws OverflowException outside the Int32 range.
                Try
                    dtoList = .GetVendorInvoiceWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto As dtoVendorInvoice In dtoList
            NewVendorInvoice(False).LoadDataFromDto(dto)
        Next

    End Sub
#End Region
#Region "Update"
    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoVendorInvoice)
        ' Unchanged members are not sent. Deleted members go from DeletedItems in the same batch,
        ' so one call carries inserts, edits and deletes.
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo As VendorInvoice In Me.DeletedItems Select dBo.GetDto)

        Dim resultDtos As dtoVendorInvoice()
        Dim ps As EmitterDataService = m_DataManager.EmitterDataService
        If ps IsNot Nothing Then
            resultDtos = ps.UpdateVendorInvoices(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    resultDtos = .UpdateVendorInvoices(dtos.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(resultDtos)
    End Sub

    ''' <summary>
    ''' A deleted result only clears its entry from DeletedItems. Any other result reloads the
    ''' member with the same GUID, or is added as a new member when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoVendorInvoice)
        For Each dto As dtoVendorInvoice In dtoList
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As VendorInvoice
        Dim sel As VendorInvoice = Nothing
        Dim sList As IEnumerable(Of VendorInvoice) = From s In Me Where s.DtoGUID = g Select s
        ' When several members share the GUID, the first one is used.
        If sList IsNot Nothing AndAlso sList.Count > 0 Then
            sel = sList(0)
        Else
            sel = Me.NewVendorInvoice(False)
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

    Public Function GetClone() As VendorInvoiceCollection
        ' The clone shares this DataManager and gets a copy of each current member. Pending
        ' deletions, Query criteria and OrderbyField are not carried over.
        Dim clone As New VendorInvoiceCollection(DataManager)
        For Each o In Me
            clone.Add(o.GetClone)
        Next
        Return clone
    End Function
#End Region
  End Class
