Imports System.Data.SqlClient
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.Collections.ObjectModel
Imports System.ComponentModel.DataAnnotations
Imports System.Security.Permissions
Imports StoreLiveXChange
Imports StoreLiveWebXChange
Imports System.Runtime.CompilerServices
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel


''' <summary>
''' Editable list of RefCustomUserDropdown4 entries. Loading and saving go through the
''' DataManager given to the constructor.
''' </summary>
Public Class RefCustomUserDropdown4Collection
    Inherits BindingListView(Of RefCustomUserDropdown4)

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub


    ''' <summary>
    ''' With this constructor DataManager stays Nothing, so loading and Update cannot be used
    ''' until another instance is created with a DataManager.
    ''' </summary>
    Sub New()
    End Sub


    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Return a new RefCustomUserDropdown4 and add to Collection.
    ''' <para>Some defaults are supplied, like Guid and others.</para> 
    ''' </summary>
    ''' <returns>Fresh RefCustomUserDropdown4 object</returns>
    Protected Overrides Function AddNewCore() As Object
        'Add a new RefCustomUserDropdown4 to the list
        Return NewRefCustomUserDropdown4()
    End Function


    Public Function NewRefCustomUserDropdown4() As RefCustomUserDropdown4
        Return NewRefCustomUserDropdown4(True)
    End Function


    ''' <summary>
    ''' Pass False when a dto will be loaded into the item right after, so no new GUID or
    ''' defaults are applied first.
    ''' </summary>
    Public Function NewRefCustomUserDropdown4(ByVal LoadDefaults As Boolean) As RefCustomUserDropdown4

        Dim item As New RefCustomUserDropdown4

        ' ParentList is set before Add, so the item already points to this list when the list
        ' raises its add notification.
        item.ParentList = Me

        If LoadDefaults Then
            item.DtoGUID = Guid.NewGuid()
            item.LoadDefaults()

        End If

        Me.Add(item)

        Return item
    End Function

    Private m_QueryHelper As New RefCustomUserDropdown4QueryHelper

    Public ReadOnly Property Query As RefCustomUserDropdown4QueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Private m_OrderByField As String = ""


    Public Property OrderbyField As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Load RefCustomUserDropdown4 based on current RefCustomUserDropdown4QueryHelper.DataQuery instance
    ''' </summary>
    Public Sub LoadDataUsingQuery()

        ' Reset RefCustomUserDropdown4Collection first
        Me.ClearItems()

        Dim result() As dtoRefCustomUserDropdown4

        ' Fetch Data using current DataQuery
        If Me.DataManager.EmitterDataService IsNot Nothing Then
            ' The Emitter service is used when present. Otherwise a service client is opened
            ' and disposed for this call only.
            result = Me.DataManager.EmitterDataService.GetRefCustomUserDropdown4s(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Using ctx As PosBeServiceClient = DataManager.DataService
                result = ctx.GetRefCustomUserDropdown4s(Me.Query.DataQuery, DataManager.UserAuth)
            End Using
        End If

        ' An empty result leaves the collection empty, because it was cleared above.
        For Each dto In result
            ' Create new RefCustomUserDropdown4, but don't apply Defaults set.
            Dim newRefCustomUserDropdown4 = Me.NewRefCustomUserDropdown4(False)
            newRefCustomUserDropdown4.LoadDataFromDto(dto)
        Next


    End Sub

    ''' <summary>
    ''' Get RefCustomUserDropdown4 based on Primary Key, includes its Details and Child objects
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)

        ' Reset RefCustomUserDropdown4Collection first
        Me.ClearItems()

        ' Only the service client is used here. The Emitter service is never tried.
        Dim result() As dtoRefCustomUserDropdown4
        Using ctx As PosBeServiceClient = Me.DataManager.DataService
            ' Id must be numeric text. CInt rounds half to even, so "2.5" loads id 2 and "3.5"
            ' loads id 4. Text that is not a number raises an exception before any call is
            ' made.
            result = ctx.GetRefCustomUserDropdown4WithDetails(CInt(Id), Me.DataManager.UserAuth)
        End Using
        For Each dto In result
            ' Create new RefCustomUserDropdown4, but don't apply Defaults set.
            Dim newRefCustomUserDropdown4 = Me.NewRefCustomUserDropdown4(False)
            newRefCustomUserDropdown4.LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Update Collection of RefCustomUserDropdown4 to the database as a whole.
    ''' <para>Based on the HasChanges and IsInserted Property, Emitter will know what to do.</para>
    ''' <para>Changes to items will be applied to database, new items will be created and deleted items will be deleted and absent of the collection.</para>
    ''' </summary>
    Public Overrides Sub Update()

        Dim result As dtoRefCustomUserDropdown4()

        ' save Deleted Items before sending the whole collection
        Dim allDtos As New List(Of dtoRefCustomUserDropdown4)
        ' Only changed or inserted items are sent, plus all deleted ones. For example, 5 items
        ' with 2 changed and 1 deleted send 3 dtos. With nothing to save, the service is still
        ' called with an empty array.
        allDtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        allDtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)


        If Me.DataManager.EmitterDataService IsNot Nothing Then
            result = Me.DataManager.EmitterDataService.UpdateRefCustomUserDropdown4s(allDtos.ToArray(), Me.DataManager.UserAuth).ToArray()
        Else
            Dim ctx As PosBeServiceClient = Me.DataManager.DataService
            Try
                result = ctx.UpdateRefCustomUserDropdown4s(allDtos.ToArray(), Me.DataManager.UserAuth)
            Finally
                ctx.Close()
            End Try
        End If
        ' update dto identity, merge the returning result
        MergeDtos(result)

    End Sub

    ''' <summary>
    ''' Results are matched by DtoGUID, so that GUID must come back unchanged. A returned dto
    ''' whose GUID is not in the list is appended as a new item.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As dtoRefCustomUserDropdown4)

        For Each dto In dtoList
            Dim d = dto

            ' A deleted result only clears its pending deletion. A GUID found nowhere in
            ' DeletedItems is ignored.
            If d.IsDeleted Then
                'this servers as confirmation of deletions only - need to remove entity from collection of DeletedItems
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
            Else

                ' load dto data - clear change tracking

                Dim dbo = Me.GetMatchingOrNewMemberByGUID(d.DtoGUID)
                dbo.LoadDataFromDto(dto)

            End If

        Next

    End Sub


    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefCustomUserDropdown4
        Dim found As RefCustomUserDropdown4 = Nothing

        Dim foundList = From s In Me Where s.DtoGUID = g Select s

        ' If several items share the GUID, the first one in list order is updated.
        If foundList IsNot Nothing AndAlso foundList.Count > 0 Then
            found = foundList(0)
        Else
            found = Me.NewRefCustomUserDropdown4(False)
        End If

        Return found

    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and stops after one removal. Duplicates of a GUID need one
        ' confirmation each.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Get Clone of the entire collection
    ''' </summary>
    Public Function GetClone() As RefCustomUserDropdown4Collection

        ' The clone shares this DataManager. Its query helper and OrderbyField start fresh and
        ' are not copied.
        Dim clonedRefCustomUserDropdown4Collection As New RefCustomUserDropdown4Collection(Me.m_DataManager)

        For Each RefCustomUserDropdown4 In Me
            clonedRefCustomUserDropdown4Collection.Add(RefCustomUserDropdown4.GetClone())
        Next

        Return clonedRefCustomUserDropdown4Collection

    End Function


End Class
