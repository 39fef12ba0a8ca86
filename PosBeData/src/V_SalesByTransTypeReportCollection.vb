Imports System.ComponentModel
Imports GalriVik
Imports System.Runtime.CompilerServices
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports PosCommon

''' <summary>
''' A collection class for V_SalesByTransTypeReport objects.
''' </summary>
''' <remarks>This class should not be customized.  You can extend this class in another class by 
''' creating an inherited class and overriding methods to provide additional functionality.</remarks>
Public Class V_SalesByTransTypeReportCollection


    Inherits BindingListView(Of V_SalesByTransTypeReport)

    Private m_QueryHelper As V_SalesByTransTypeReportQueryHelper = New V_SalesByTransTypeReportQueryHelper()
    Private m_OrderByField As String = ""


    Private m_DataManager As DataManager

    ''' <summary>
    ''' Collections that load or save need this constructor, because LoadDataUsingQuery and
    ''' Update read the service and the user auth from the DataManager.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves DataManager as Nothing, so LoadDataUsingQuery and Update cannot be used on a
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
    ''' Create a new V_SalesByTransTypeReport DBO object and add to collection.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        ' Rows added through the binding list get a fresh GUID and defaults, the same as
        ' calling NewV_SalesByTransTypeReport() directly.
        Return NewV_SalesByTransTypeReport()
    End Function

    ''' <summary>
    ''' Create a new V_SalesByTransTypeReport DBO object and add to collection.
    ''' </summary>
    Public Function NewV_SalesByTransTypeReport() As V_SalesByTransTypeReport
        Return NewV_SalesByTransTypeReport(True)
    End Function

    ''' <summary>
    ''' Create a new V_SalesByTransTypeReport DBO object and add to collection with optional default settings.
    ''' </summary>
    Public Function NewV_SalesByTransTypeReport(ByVal LoadDefaults As Boolean) As V_SalesByTransTypeReport
        ' With LoadDefaults False the DtoGUID is left unset, and the caller must give the row
        ' one, usually through LoadDataFromDto.
        Dim NewObject As New V_SalesByTransTypeReport()
        NewObject.ParentList = Me
        If (LoadDefaults = True) Then
            ' MergeDtos matches server results to rows by this GUID, so each row sent in
            ' Update needs its own.
            NewObject.DtoGUID = Guid.NewGuid()
            NewObject.LoadDefaults()
        End If
        Me.Add(NewObject)
        Return NewObject

    End Function


    Public ReadOnly Property Query() As V_SalesByTransTypeReportQueryHelper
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
        ' Reloading replaces the current rows rather than appending to them.
        Me.ClearItems()

        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim DtoList As PosCommon.dtoV_SalesByTransTypeReport() = Nothing
        Try
            DtoList = svc.GetV_SalesByTransTypeReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        For Each s As dtoV_SalesByTransTypeReport In DtoList
            ' Rows from the service keep their own GUIDs, so no new GUID or defaults are
            ' applied.
            Me.NewV_SalesByTransTypeReport(False).LoadDataFromDto(s)
        Next


    End Sub


    ''' <summary>
    '''  Update all dirty or new or deleted V_SalesByTransTypeReport DBO objects in collection
    ''' </summary>
    ''' <remarks>This routine gathers up all the inserts, deletes and updates for this collection 
    ''' and makes a single transactional call to the service layer which applied the updates to the database.
    ''' All of the new, saved, or deleted V_SalesByTransTypeReport objects are refreshed
    ''' to ensure that their values match what is in the database.</remarks>

    Public Overrides Sub Update()
        Dim ToUpdate As New List(Of dtoV_SalesByTransTypeReport)
        ' Unchanged rows are left out, while new rows are sent even when nothing was edited.
        ToUpdate.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto).ToArray)
        ' Deleted rows go in the same call, so inserts, updates and deletes travel together.
        ToUpdate.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto).ToArray)

        ' Save them in a transaction
        Dim svc As PosBeServiceClient = m_DataManager.DataService
        ' The call is made even when the list is empty.
        Dim ResultDtoList As PosCommon.dtoV_SalesByTransTypeReport() = Nothing
        Try
            ResultDtoList = svc.UpdateV_SalesByTransTypeReports(ToUpdate.ToArray, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        ' Merge Results back into main collection
        Me.MergeDtos(ResultDtoList)
    End Sub

    ''' <summary>
    ''' Each returned DTO either drops its row from DeletedItems or refreshes the row with the
    ''' same GUID. A GUID with no match is appended as a new row.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SalesByTransTypeReport)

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


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SalesByTransTypeReport
        Dim ReturnValue As V_SalesByTransTypeReport = Nothing
        Dim MatchingMembers = From s In Me Where s.DtoGUID = g Select s

        If (Not MatchingMembers Is Nothing) AndAlso MatchingMembers.Count > 0 Then
            ' If several rows share a GUID, only the first is refreshed.
            ReturnValue = MatchingMembers(0)
        Else
            ' Can not find a match - this object must be new
            ReturnValue = Me.NewV_SalesByTransTypeReport(False) ' Do not load defaults
        End If
        Return ReturnValue
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' At most one entry is removed per GUID, and the backward loop makes it the last
        ' match.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' Only current rows are copied, each through its own GetClone. The clone shares this
    ''' DataManager but starts with no deleted items, a new query helper and an empty
    ''' OrderbyField.
    ''' </summary>
    Public Function GetClone() As V_SalesByTransTypeReportCollection
        Dim ReturnVal As New V_SalesByTransTypeReportCollection(m_DataManager)
        For Each dbo As V_SalesByTransTypeReport In Me
            ReturnVal.Add(dbo.GetClone)
        Next
        Return ReturnVal
    End Function
End Class
