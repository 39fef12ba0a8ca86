Imports System.ComponentModel
Imports GalriVik
Imports System.Runtime.CompilerServices
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports PosCommon

''' <summary>
''' A collection class for V_SalesSummaryWithTax objects.
''' </summary>
''' <remarks>This class should not be customized.  You can extend this class in another class by 
''' creating an inherited class and overriding methods to provide additional functionality.</remarks>
Public Class V_SalesSummaryWithTaxCollection


    Inherits BindingListView(Of V_SalesSummaryWithTax)

    Private m_QueryHelper As V_SalesSummaryWithTaxQueryHelper = New V_SalesSummaryWithTaxQueryHelper()
    Private m_OrderByField As String = ""


    Private m_DataManager As DataManager

    ''' <summary>
    ''' Collections that load or save need this constructor, since LoadDataUsingQuery and Update
    ''' read the services and the user auth from the DataManager.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves DataManager as Nothing, so LoadDataUsingQuery and Update cannot run on a
    ''' collection created this way.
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
    ''' Create a new V_SalesSummaryWithTax DBO object and add to collection.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        ' Rows added through the binding list get a fresh GUID and defaults, the same as
        ' NewV_SalesSummaryWithTax().
        Return NewV_SalesSummaryWithTax()
    End Function

    ''' <summary>
    ''' Create a new V_SalesSummaryWithTax DBO object and add to collection.
    ''' </summary>
    Public Function NewV_SalesSummaryWithTax() As V_SalesSummaryWithTax
        Return NewV_SalesSummaryWithTax(True)
    End Function

    ''' <summary>
    ''' Create a new V_SalesSummaryWithTax DBO object and add to collection with optional default settings.
    ''' </summary>
    Public Function NewV_SalesSummaryWithTax(ByVal LoadDefaults As Boolean) As V_SalesSummaryWithTax
        ' With LoadDefaults False the DtoGUID is not set here, and the caller must provide it,
        ' normally through LoadDataFromDto.
        Dim NewObject As New V_SalesSummaryWithTax()
        NewObject.ParentList = Me
        If (LoadDefaults = True) Then
            ' MergeDtos finds rows again by this GUID, so every row sent in Update needs a
            ' unique one.
            NewObject.DtoGUID = Guid.NewGuid()
            NewObject.LoadDefaults()
        End If
        Me.Add(NewObject)
        Return NewObject

    End Function


    Public ReadOnly Property Query() As V_SalesSummaryWithTaxQueryHelper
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
        ' A reload replaces the current rows rather than appending.
        Me.ClearItems()

        Dim Edsvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim DtoList As PosCommon.dtoV_SalesSummaryWithTax()
        ' When the DataManager has an EmitterDataService, it is used instead of the WCF
        ' client. Only the WCF client is closed afterwards.
        If Edsvc IsNot Nothing Then
            ' The result is turned into an array so both paths feed the same loop.
            DtoList = Edsvc.GetV_SalesSummaryWithTaxs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                DtoList = svc.GetV_SalesSummaryWithTaxs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each s As dtoV_SalesSummaryWithTax In DtoList
            ' Service rows bring their own GUIDs, so defaults and a new GUID are skipped.
            Me.NewV_SalesSummaryWithTax(False).LoadDataFromDto(s)
        Next


    End Sub


    ''' <summary>
    '''  Update all dirty or new or deleted V_SalesSummaryWithTax DBO objects in collection
    ''' </summary>
    ''' <remarks>This routine gathers up all the inserts, deletes and updates for this collection 
    ''' and makes a single transactional call to the service layer which applied the updates to the database.
    ''' All of the new, saved, or deleted V_SalesSummaryWithTax objects are refreshed
    ''' to ensure that their values match what is in the database.</remarks>

    Public Overrides Sub Update()
        Dim ToUpdate As New List(Of dtoV_SalesSummaryWithTax)
        ' Rows without changes are skipped, and new rows are always sent.
        ToUpdate.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto).ToArray)
        ' Deleted rows go in the same call, so inserts, updates and deletes are applied
        ' together.
        ToUpdate.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto).ToArray)

        ' Save them in a transaction
        Dim Edsvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim ResultDtoList As PosCommon.dtoV_SalesSummaryWithTax()
        ' The same service choice as in LoadDataUsingQuery: EmitterDataService first,
        ' otherwise the WCF client, which is then closed. An empty list still makes the call.
        If Edsvc IsNot Nothing Then
            ResultDtoList = Edsvc.UpdateV_SalesSummaryWithTaxs(ToUpdate.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                ResultDtoList = svc.UpdateV_SalesSummaryWithTaxs(ToUpdate.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' Merge Results back into main collection
        Me.MergeDtos(ResultDtoList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SalesSummaryWithTax)

        ' Merge incoming Dtos back into the main collection
        For Each s In dtoList
            ' Check if object is marked for deletion
            With s
                ' A deleted DTO clears its entry from DeletedItems. Any other DTO refreshes
                ' the row with the same GUID, or becomes a new row when none matches.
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


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SalesSummaryWithTax
        Dim ReturnValue As V_SalesSummaryWithTax = Nothing
        Dim MatchingMembers = From s In Me Where s.DtoGUID = g Select s

        If (Not MatchingMembers Is Nothing) AndAlso MatchingMembers.Count > 0 Then
            ' If more than one row has the GUID, only the first is refreshed.
            ReturnValue = MatchingMembers(0)
        Else
            ' Can not find a match - this object must be new
            ReturnValue = Me.NewV_SalesSummaryWithTax(False) ' Do not load defaults
        End If
        Return ReturnValue
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one entry per GUID, and the backward loop makes it the last match.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    Public Function GetClone() As V_SalesSummaryWithTaxCollection
        ' Only current rows are copied, each through its own GetClone. The clone shares this
        ' DataManager but starts with no deleted items, a new query helper and an empty
        ' OrderbyField.
        Dim ReturnVal As New V_SalesSummaryWithTaxCollection(m_DataManager)
        For Each dbo As V_SalesSummaryWithTax In Me
            ReturnVal.Add(dbo.GetClone)
        Next
        Return ReturnVal
    End Function
End Class
