' Holds a bindable list of RefCustomUserDropdown5 objects and moves them to and from a data
' service as DTO arrays. Loading clears the list and rebuilds it with one member per returned DTO.
' It uses the emitter service when DataManager provides one, and otherwise a DataService that is
' closed after the call. Update sends the changed, inserted and deleted members, then MergeDtos
' matches the returned DTOs back to members by DtoGUID. A DataManager must be passed to the
' constructor before any load or update is called.
Imports GalriVik

Public Class RefCustomUserDropdown5Collection
    Inherits BindingListView(Of RefCustomUserDropdown5)


    ' Query Helper Instance
    Private m_QueryHelper As New PosCommon.RefCustomUserDropdown5QueryHelper


    ' Orderby Field Name
    Private m_OrderByField As String = ""

    ' Data Manager
    Private m_DataManager As DataManager

    ' Constructor 
    Public Sub New(dm As DataManager)
        ' Only this constructor sets the DataManager; with the parameterless one it stays Nothing,
        ' and the load and update methods fail when they read DataManager.
        m_DataManager = dm
    End Sub

    ' Constructor 
    Public Sub New()
    End Sub

    ' Read only property returning instance of the DataManager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ' Create a new RefCustomUserDropdown5
    Protected Overrides Function AddNewCore() As Object
        ' Rows added through data binding take the defaults path, so they get a fresh DtoGUID and
        ' default values.
        Return NewRefCustomUserDropdown5()
    End Function


    ' Create a new RefCustomUserDropdown5
    Public Function NewRefCustomUserDropdown5() As RefCustomUserDropdown5
        Return NewRefCustomUserDropdown5(True)
    End Function


    ' Create a new RefCustomUserDropdown5
    Public Function NewRefCustomUserDropdown5(LoadDefaults As Boolean) As RefCustomUserDropdown5
        Dim aRefCustomUserDropdown5 As New RefCustomUserDropdown5
        ' Every member created here, whether new or loaded, is linked back to this list before it
        ' is added.
        aRefCustomUserDropdown5.ParentList = Me
        ' Only brand-new items get a fresh GUID and defaults; the False path is for members whose
        ' GUID and values a DTO supplies right after.
        If LoadDefaults = True Then
            aRefCustomUserDropdown5.DtoGUID = Guid.NewGuid()
            aRefCustomUserDropdown5.LoadDefaults()
        End If
        Add(aRefCustomUserDropdown5)
        Return aRefCustomUserDropdown5
    End Function


    ' Expose the queryhelper
    Public ReadOnly Property Query() As PosCommon.RefCustomUserDropdown5QueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ' ****  ORDER BY  Storage

    ' Property - OrberBy Field
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property


    ' Update the collection based on the query
    Public Sub LoadDataUsingQuery()

        ' Clear current values
        Me.ClearItems()

        '  Access the Dataservice
        Dim objDataService = DataManager.EmitterDataService
        ' Stays Nothing if the service returns nothing, which leaves the list empty after the
        ' clear above.
        Dim aDtoArray As PosCommon.dtoRefCustomUserDropdown5() = Nothing

        ' The emitter service is preferred when DataManager provides one; otherwise a DataService
        ' is opened for this one call.
        If objDataService IsNot Nothing Then
            aDtoArray = CType(objDataService.GetRefCustomUserDropdown5s(Query.DataQuery, DataManager.UserAuth).ToArray, PosCommon.dtoRefCustomUserDropdown5())
        Else
            Dim objService = DataManager.DataService
            Try
                aDtoArray = CType(objService.GetRefCustomUserDropdown5s(Query.DataQuery, DataManager.UserAuth), PosCommon.dtoRefCustomUserDropdown5())
            Finally
                ' Closing in Finally releases the service even when the call throws, and the
                ' exception still reaches the caller.
                objService.Close()
            End Try
        End If

        If aDtoArray IsNot Nothing Then
            For Each aDto As PosCommon.dtoRefCustomUserDropdown5 In aDtoArray
                ' Each DTO becomes a new member without defaults, so its GUID and values come only
                ' from the DTO.
                NewRefCustomUserDropdown5(False).LoadDataFromDto(aDto)
            Next
        End If

    End Sub
    ' Load the collection with the details for the given Id
    Public Overrides Sub LoadDataWithDetails(Id As String)

        ' Clear current values
        Me.ClearItems()

        '  Access the Dataservice
        Dim objDataService = DataManager.DataService

        Dim aDtoArray As PosCommon.dtoRefCustomUserDropdown5() = Nothing
        Try
            ' CInt throws for an Id that is not numeric; unlike the query load, this always uses
            ' DataService and never the emitter.
            aDtoArray = objDataService.GetRefCustomUserDropdown5WithDetails(CInt(Id), DataManager.UserAuth)

        Finally
            objDataService.Close()
        End Try

        If aDtoArray IsNot Nothing Then
            For Each aDto As PosCommon.dtoRefCustomUserDropdown5 In aDtoArray
                NewRefCustomUserDropdown5(False).LoadDataFromDto(aDto)
            Next
        End If

    End Sub

    Public Overrides Sub Update()

        ' Create a list for updated DTO's
        Dim aDtoList As New List(Of PosCommon.dtoRefCustomUserDropdown5)
        ' Unchanged members are left out; a member is sent if it has changes or is newly inserted.
        aDtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        ' Deleted members go in the same array, so the service gets inserts, updates and deletes
        ' in one call.
        aDtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())

        ' Call Dataservice
        Dim objDataService = DataManager.EmitterDataService
        Dim aDtoArray As PosCommon.dtoRefCustomUserDropdown5()

        If objDataService IsNot Nothing Then
            aDtoArray = CType(objDataService.UpdateRefCustomUserDropdown5s(aDtoList.ToArray, DataManager.UserAuth).ToArray(), PosCommon.dtoRefCustomUserDropdown5())
        Else
            Dim objService = DataManager.DataService
            Try
                ' The DTOs the service returns, not the sent list, are what gets merged into the
                ' collection below.
                aDtoArray = CType(objService.UpdateRefCustomUserDropdown5s(aDtoList.ToArray, DataManager.UserAuth), PosCommon.dtoRefCustomUserDropdown5())
            Finally
                objService.Close()
            End Try
        End If

        ' Merge returned DTO collection
        MergeDtos(aDtoArray)

    End Sub

    Public Sub MergeDtos(dtoList As PosCommon.dtoRefCustomUserDropdown5())

        Dim aBo As RefCustomUserDropdown5
        Dim aFoundDto As PosCommon.dtoRefCustomUserDropdown5

        ' Load returned values into the collection
        For Each aDto In dtoList

            aFoundDto = aDto

            ' Example: a returned DTO flagged IsDeleted only drops its pending entry from
            ' DeletedItems; any other DTO refreshes the member with the same DtoGUID, or is
            ' appended as a new member if none matches.
            If aFoundDto.IsDeleted = True Then
                RemoveDeletedItemFromCollectionByGUID(aFoundDto.DtoGUID)
            Else
                aBo = GetMatchingOrNewMemberByGUID(aFoundDto.DtoGUID)
                aBo.LoadDataFromDto(aDto)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Scans the list by DtoGUID, so with duplicate GUIDs the first match in list order wins; a
    ''' GUID that is not found appends a member without defaults, which the caller must then load.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefCustomUserDropdown5
        Dim aBo As RefCustomUserDropdown5 = Nothing
        Dim aArray = From s In Me Where s.DtoGUID = g Select s
        ' The query is never Nothing; Count runs the scan, and aArray(0) runs it again to take the
        ' first match.
        If aArray IsNot Nothing AndAlso aArray.Count > 0 Then
            aBo = aArray(0)
        Else
            aBo = NewRefCustomUserDropdown5(False)
        End If
        Return aBo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks from the end and stops at the first hit, so with duplicate GUIDs only the last
        ' matching deleted entry is removed.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As RefCustomUserDropdown5Collection

        ' The clone shares this DataManager but gets its own new query helper and an empty
        ' OrderbyField.
        Dim aCollection As New RefCustomUserDropdown5Collection(m_DataManager)
        For Each oBo In Me
            ' Cloned members are added with Add rather than the New method, so no GUID or defaults
            ' are generated for them here.
            aCollection.Add(oBo.GetClone())
        Next
        Return aCollection

    End Function


End Class
