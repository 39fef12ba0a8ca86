Imports System.ComponentModel
Imports GalriVik
Imports System.Runtime.CompilerServices
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports PosCommon

''' <summary>
''' A collection class for V_SalesSummaryWithTaxAndCustGroup objects.
''' </summary>
''' <remarks>This class should not be customized.  You can extend this class in another class by 
''' creating an inherited class and overriding methods to provide additional functionality.</remarks>
Public Class V_SalesSummaryWithTaxAndCustGroupCollection


    Inherits BindingListView(Of V_SalesSummaryWithTaxAndCustGroup)

    Private m_QueryHelper As V_SalesSummaryWithTaxAndCustGroupQueryHelper = New V_SalesSummaryWithTaxAndCustGroupQueryHelper()
    Private m_OrderByField As String = ""


    Private m_DataManager As DataManager

    ''' <summary>
    ''' Collections that load or save need this constructor, because LoadDataUsingQuery and
    ''' Update take the service and the user auth from the DataManager.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves DataManager as Nothing, so LoadDataUsingQuery and Update cannot run on a
    ''' collection built this way.
    ''' </summary>
    Public Sub New()
        'Added for default constructor
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get

    End Property

    ''' <summary>
    ''' Create a new V_SalesSummaryWithTaxAndCustGroup DBO object and add to collection.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        ' Rows added through the binding list get a fresh GUID and defaults, just like
        ' NewV_SalesSummaryWithTaxAndCustGroup().
        Return NewV_SalesSummaryWithTaxAndCustGroup()
    End Function

    ''' <summary>
    ''' Create a new V_SalesSummaryWithTaxAndCustGroup DBO object and add to collection.
    ''' </summary>
    Public Function NewV_SalesSummaryWithTaxAndCustGroup() As V_SalesSummaryWithTaxAndCustGroup
        Return NewV_SalesSummaryWithTaxAndCustGroup(True)
    End Function

    ''' <summary>
    ''' Create a new V_SalesSummaryWithTaxAndCustGroup DBO object and add to collection with optional default settings.
    ''' </summary>
    Public Function NewV_SalesSummaryWithTaxAndCustGroup(ByVal LoadDefaults As Boolean) As V_SalesSummaryWithTaxAndCustGroup
        ' With LoadDefaults False the DtoGUID stays unset, and the caller must supply it,
        ' usually through LoadDataFromDto.
        Dim NewObject As New V_SalesSummaryWithTaxAndCustGroup()
        NewObject.ParentList = Me
        If (LoadDefaults = True) Then
            ' MergeDtos pairs server results with rows by this GUID, so each row sent in
            ' Update needs a distinct one.
            NewObject.DtoGUID = Guid.NewGuid()
            NewObject.LoadDefaults()
        End If
        Me.Add(NewObject)
        Return NewObject

    End Function


    Public ReadOnly Property Query() As V_SalesSummaryWithTaxAndCustGroupQueryHelper
        Get
            Return m_QueryHelper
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

    Public Sub LoadDataUsingQuery()
        ' A reload replaces the current rows instead of adding to them.
        Me.ClearItems()

        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim DtoList As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup() = Nothing
        Try
            DtoList = svc.GetV_SalesSummaryWithTaxAndCustGroups(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        For Each s As dtoV_SalesSummaryWithTaxAndCustGroup In DtoList
            ' Rows from the service already carry their GUIDs, so neither defaults nor a new
            ' GUID are applied.
            Me.NewV_SalesSummaryWithTaxAndCustGroup(False).LoadDataFromDto(s)
        Next


    End Sub


    ''' <summary>
    '''  Update all dirty or new or deleted V_SalesSummaryWithTaxAndCustGroup DBO objects in collection
    ''' </summary>
    ''' <remarks>This routine gathers up all the inserts, deletes and updates for this collection 
    ''' and makes a single transactional call to the service layer which applied the updates to the database.
    ''' All of the new, saved, or deleted V_SalesSummaryWithTaxAndCustGroup objects are refreshed
    ''' to ensure that their values match what is in the database.</remarks>

    Public Overrides Sub Update()
        Dim ToUpdate As New List(Of dtoV_SalesSummaryWithTaxAndCustGroup)
        ' Untouched rows are not sent, but new rows are sent even without edits.
        ToUpdate.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto).ToArray)
        ' Deleted rows are included in the same call, so all inserts, updates and deletes are
        ' applied together.
        ToUpdate.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto).ToArray)

        ' Save them in a transaction
        Dim svc As PosBeServiceClient = m_DataManager.DataService
        ' An empty list still results in a service call.
        Dim ResultDtoList As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup() = Nothing
        Try
            ResultDtoList = svc.UpdateV_SalesSummaryWithTaxAndCustGroups(ToUpdate.ToArray, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        ' Merge Results back into main collection
        Me.MergeDtos(ResultDtoList)
    End Sub

    ''' <summary>
    ''' A deleted DTO removes its entry from DeletedItems. Any other DTO refreshes the row with
    ''' its GUID, or is appended as a new row when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup)

        ' Merge incoming Dtos back into the main collection
        For Each s In dtoList
            ' Check if object is marked for deletion
            With s
                If .IsDeleted Then
                    ' Object has been deleted
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' Find the matching current object and load it with the values from the Dto
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(s)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SalesSummaryWithTaxAndCustGroup
        Dim ReturnValue As V_SalesSummaryWithTaxAndCustGroup = Nothing
        Dim MatchingMembers = From s In Me Where s.DtoGUID = g Select s

        If (Not MatchingMembers Is Nothing) AndAlso MatchingMembers.Count > 0 Then
            ' When rows share a GUID, only the first one is refreshed.
            ReturnValue = MatchingMembers(0)
        Else
            ' Can not find a match - this object must be new
            ReturnValue = Me.NewV_SalesSummaryWithTaxAndCustGroup(False) ' Do not load defaults
        End If
        Return ReturnValue
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one entry per GUID, and the backward loop makes it the last matching
        ' one.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    Public Function GetClone() As V_SalesSummaryWithTaxAndCustGroupCollection
        ' Only current rows are copied, each through its own GetClone. The clone shares this
        ' DataManager but has no deleted items, a new query helper and an empty OrderbyField.
        Dim ReturnVal As New V_SalesSummaryWithTaxAndCustGroupCollection(m_DataManager)
        For Each dbo As V_SalesSummaryWithTaxAndCustGroup In Me
            ReturnVal.Add(dbo.GetClone)
        Next
        Return ReturnVal
    End Function
End Class
