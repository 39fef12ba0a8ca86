Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

''' <summary>
''' Holds vendor change records loaded from and saved through the DataManager's data services.
''' Members are matched to server results by DtoGUID, so that value must come back from the server
''' unchanged.
''' </summary>
Public Class VendorChangeCollection
    Inherits GalriVik.BindingListView(Of VendorChange)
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
    Private m_QueryHelper As New VendorChangeQueryHelper()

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
        Return NewVendorChange()

    End Function
    ''' <summary>
    ''' This adds a member to a collection with default values
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Default values are removed if the DataRowState property is not set to 'Unchanged' </remarks>
    Public Function NewVendorChange() As VendorChange
        Return NewVendorChange(True)
    End Function
    ''' <summary>
    ''' This adds a member to a collection without default values
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Default values are removed if the DataRowState property is not set to 'Unchanged' </remarks>
    Public Function NewVendorChange(ByVal LoadDefaults As Boolean) As VendorChange
        Dim dr As New VendorChange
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
    Public ReadOnly Property Query() As VendorChangeQueryHelper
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
    ''' This loads data matching the Query setup in the query helper, without the detail
    ''' </summary>
    ''' <remarks>To select records with given criteria, set values in the member <b>Query</b> 
    '''helper object before calling this method </remarks>
    Public Sub LoadDataUsingQuery()
        ' Existing members are dropped first, so a reload replaces the list instead of merging
        ' into it.
        Me.ClearItems()

        Dim dtoList As dtoVendorChange()

        ' The emitter service is used when present; otherwise the remote service is called and
        ' closed after this one call. Both paths need a DataManager, so the parameterless
        ' constructor leaves this unusable for loading or saving.
        Dim ps As EmitterDataService = m_DataManager.EmitterDataService
        If ps IsNot Nothing Then
            dtoList = ps.GetVendorChanges(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    dtoList = .GetVendorChanges(Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto As dtoVendorChange In dtoList
            ' Defaults are off so the DtoGUID and values come only from the loaded DTO.
            NewVendorChange(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Loads the change records for one record id, replacing the current members.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim dtoList As dtoVendorChange()

        Dim ps As EmitterDataService = m_DataManager.EmitterDataService
        If ps IsNot Nothing Then
            dtoList = ps.GetVendorChangeWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                ' Convert.ToInt32 rounds a fractional Decimal to the nearest even whole number
                ' (12.5 gives 12) and throws OverflowException outside the Int32 range.
                Try
                    dtoList = .GetVendorChangeWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto As dtoVendorChange In dtoList
            NewVendorChange(False).LoadDataFromDto(dto)
        Next

    End Sub
#End Region
#Region "Update"
    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoVendorChange)
        ' Unchanged members are not sent. Deleted members go from DeletedItems in the same batch,
        ' so one call carries inserts, edits and deletes.
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo As VendorChange In Me.DeletedItems Select dBo.GetDto)

        Dim resultDtos As dtoVendorChange()
        Dim ps As EmitterDataService = m_DataManager.EmitterDataService
        If ps IsNot Nothing Then
            resultDtos = ps.UpdateVendorChanges(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    resultDtos = .UpdateVendorChanges(dtos.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(resultDtos)
    End Sub

    ''' <summary>
    ''' A deleted result only clears its DeletedItems entry. Any other result reloads the member
    ''' with the same GUID, or adds a new member when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoVendorChange)
        For Each dto As dtoVendorChange In dtoList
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As VendorChange
        Dim sel As VendorChange = Nothing
        Dim sList As IEnumerable(Of VendorChange) = From s In Me Where s.DtoGUID = g Select s
        ' When several members share the GUID, the first one is used.
        If sList IsNot Nothing AndAlso sList.Count > 0 Then
            sel = sList(0)
        Else
            sel = Me.NewVendorChange(False)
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

    Public Function GetClone() As VendorChangeCollection
        ' The clone shares this DataManager and gets a copy of each current member. Pending
        ' deletions, Query criteria and OrderbyField are not carried over.
        Dim clone As New VendorChangeCollection(DataManager)
        For Each o In Me
            clone.Add(o.GetClone)
        Next
        Return clone
    End Function
#End Region
  End Class
