Imports System.Collections.ObjectModel
Imports PosCommon
Imports GalriVik

''' <summary>
''' Grid-bound list of transaction discount report rows. It loads and saves through the data service
''' only and merges returned dtos back on DtoGUID.
''' </summary>
Public Class V_TransactionDiscountReportCollection
    Inherits BindingListView(Of V_TransactionDiscountReport)

#Region "Constructor"
    ''' <summary>
    ''' Only set by New(dm). With the parameterless constructor it stays Nothing, and loading or
    ''' saving would fail on first use.
    ''' </summary>
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Needed to create a reference to DataManager object.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This empty constructor was needed to handle an error in the Entity Designer
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region " New Member "

    ''' <summary>
    ''' This method is needed to create another member not by clicking(adding) a new row in the grid.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Though a new member was made by clicking on the grid, we created this method to create new member because of other reason.
    ''' For example we may need to prepopulate data in some fields. The grid will be used to show those data to the user</remarks>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_TransactionDiscountReport()
    End Function

    ''' <summary>
    ''' This method(Overloaded) is used to add the newly created member in the DataCollection without setting any default values.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>This was created to prevent loading default values in fields which will again cause being into the edit mode.
    ''' This version of the method will not set any default values. </remarks>
    Public Function NewV_TransactionDiscountReport() As V_TransactionDiscountReport
        Return NewV_TransactionDiscountReport(True)
    End Function

    ''' <summary>
    ''' This method is used to add the newly created member in the DataCollection.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NewV_TransactionDiscountReport(LoadDefaults As Boolean) As V_TransactionDiscountReport
        Dim ent As New V_TransactionDiscountReport()
        ' ParentList is assigned before Add, so the member refers to this list by the time Add
        ' raises its change notification.
        ent.ParentList = Me
        If LoadDefaults Then
            ' A GUID is only generated with LoadDefaults True. With False the caller is expected
            ' to fill the row from a dto straight away.
            ent.DtoGUID = Guid.NewGuid
            ent.LoadDefaults()
        End If

        Add(ent)
        Return ent
    End Function

#End Region


#Region " QueryHelper & OrderByField "
    Private m_QueryHelper As New PosCommon.V_TransactionDiscountReportQueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Added to support passing parameters to the store procedure
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Query() As PosCommon.V_TransactionDiscountReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ''' <summary>
    ''' Added to support OrderBy option to the retrieve query
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
#End Region

#Region " Load Using Query "
    ''' <summary>
    ''' This method is introduced to load data based on the passed parameter values without hitting the database directly.
    ''' It calls the store procedure and retrieves data.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadDataUsingQuery()

        '///Clear the collection first
        ClearItems()

        Dim list() As PosCommon.dtoV_TransactionDiscountReport
        ' Unlike the other reports there is no emitter path here. Using disposes the client when
        ' the block exits, including when the call throws.
        Using svc = m_DataManager.DataService
            list = svc.GetV_TransactionDiscountReports(Query.DataQuery, m_DataManager.UserAuth)
        End Using

        'Now, we have got the data in the dto. So, let's iterate through the dto and fill the Dal collection
        For Each d In list
            ' False keeps defaults and a new GUID off loaded rows. An empty result leaves the
            ' collection empty after ClearItems.
            Me.NewV_TransactionDiscountReport(False).LoadDataFromDto(d)
        Next
    End Sub

#End Region

#Region " Update Collection "
    ''' <summary>
    ''' This method is called to update the database with the new data
    ''' </summary>
    ''' <remarks>It first updates the data in the database with the new data. Then it refreshes the Dal collection with the updated Dtos. </remarks>
    Public Overrides Sub Update()

        'This code was the first code I have written to handle the Detail Data.
        'It looks a little bit complex when we consider the Send back after Update. But I didnt find a better way to code this one. If u find it,let me kno.

        'Step-1: 
        '########
        'First create a list of Dtos so that we can pass it through the service call.
        Dim list As New List(Of dtoV_TransactionDiscountReport)
        'Step-2: 
        '########
        'Extract all the changed POCO into the list.
        'As we are handling details with those details, we need to add those "deleted items" of the detail table so that they can be deleted from the database
        list.AddRange((From s As V_TransactionDiscountReport In Me _
                                Where s.HasChanges = True Or s.IsInserted _
                                Select s.GetDto))

        'Step-3: 
        '########
        'Add Deleted Items(The BindingList may contain deleted items if RemovingItem event of Entity is not canceled)
        'Basically when we delete an item from the grid, the deleted items are stored in a list. So, we need to get the list also
        'in order to delete those items from the database.
        list.AddRange((From dBo As V_TransactionDiscountReport In Me.DeletedItems _
                        Select dBo.GetDto))

        'Step-4: 
        '########
        'Now, we have got what we want. Let's call the service method to update the database with the new values.

        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim ReturnList() As dtoV_TransactionDiscountReport = Nothing
        Try
            ' The whole list is sent even when empty, so a save with no edits or deletions still calls
            ' the service.
            ReturnList = svc.UpdateV_TransactionDiscountReports(list.ToArray(), m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        'Now, we get the updated data from the database. So, let's merge the updated data with the data grid.
        MergeDtos(ReturnList)

    End Sub
#End Region

#Region " Merge Dto "
    ''' <summary>
    ''' This method is introduced to support MergeDto functionality
    ''' </summary>
    ''' <param name="dtoList"></param>
    ''' <remarks>When a collection is updated, the dto list is returned from the database. Those dtos should be merged to the BindingList as new values may be found after the update like Autofields like Id</remarks>
    Public Sub MergeDtos(ByVal dtoList As dtoV_TransactionDiscountReport())

        ' Example: a returned dto flagged IsDeleted with GUID A removes A from DeletedItems. A
        ' live dto with GUID B reloads the matching row, or adds one when no row has B.
        For Each d As dtoV_TransactionDiscountReport In dtoList

            With d
                If .IsDeleted Then
                    ' Removing the entry keeps the deletion from being sent again on the next
                    ' Update.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(d)
                End If

            End With

        Next

    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_TransactionDiscountReport
        ' With duplicate GUIDs in the list, the first row in list order is the one reloaded.
        Dim rslt = (From s As V_TransactionDiscountReport In Me _
                        Where s.DtoGUID = g) _
                        .Select(Function(s) s)

        If rslt IsNot Nothing AndAlso rslt.Count > 0 Then Return rslt(0) Else Return Me.NewV_TransactionDiscountReport(False)
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The loop walks backward so RemoveAt cannot skip an entry. It exits after the first match
        ' and changes nothing if the GUID is absent.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' This function is introduced to help a new collection of the same type be cloned without toching the database
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetClone() As V_TransactionDiscountReportCollection
        ' The clone shares DataManager but starts with its own new query helper, so query settings
        ' are not carried over.
        Dim clone As New V_TransactionDiscountReportCollection(m_DataManager)
        For Each m As V_TransactionDiscountReport In Me
            ' Members are added with Add rather than NewV_TransactionDiscountReport, so their
            ' ParentList is not set here.
            clone.Add(m.GetClone())
        Next
        Return clone
    End Function

#End Region

End Class
