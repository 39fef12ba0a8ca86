' A bindable list of V_ItemLastSold rows that loads from and saves to a data service through DTOs.
' LoadDataUsingQuery empties the list and refills it from the criteria built on Query. Update
' sends changed, inserted and deleted items, then MergeDtos applies the reply, matching rows to
' members by DtoGUID. Every member is created through NewV_ItemLastSold, which links it to this
' list and adds it. Only items created with defaults get a fresh GUID.
Imports PosCommon
Imports GalriVik
Imports System.ComponentModel

Public Class V_ItemLastSoldCollection
    Inherits BindingListView(Of V_ItemLastSold)
    '=========================================================
    '= Generated Code
    '= Base Collection class for view V_ItemLastSold
    '=========================================================
#Region "Class Level Declarations"
    Private m_QueryHelper As V_ItemLastSoldQueryHelper = New V_ItemLastSoldQueryHelper
    Private m_OrderByField As String = ""
    Dim m_DataManager As DataManager

#End Region

#Region "Instanciators"

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This constructor leaves m_DataManager unset, so loading or updating needs the other
    ''' constructor.
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub

#End Region

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
#Region "Collection Level functionality"
    '------------------------------------
    Protected Overrides Function AddNewCore() As Object
        '------------------
        Dim newObj As V_ItemLastSold = NewV_ItemLastSold()
        Return newObj
    End Function

    Overloads Function NewV_ItemLastSold() As V_ItemLastSold
        '--------------------------------------------------
        Return NewV_ItemLastSold(True)
    End Function


    Overloads Function NewV_ItemLastSold(ByVal LoadDefaults As Boolean) As V_ItemLastSold
        '---------------------------------------------------------------------------------
        Dim newObj As V_ItemLastSold = New V_ItemLastSold
        newObj.ParentList = Me
        ' Rows filled from DTOs pass False, so they keep the DTO's GUID instead of getting new
        ' defaults. AddNewCore passes True through the one-argument overload.
        If LoadDefaults Then
            newObj.DtoGUID = System.Guid.NewGuid
            newObj.LoadDefaults()
        End If
        Add(newObj)
        Return newObj

    End Function


    Public ReadOnly Property Query() As V_ItemLastSoldQueryHelper
        '-----------------------------------------------
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        '----------------------------------
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property


    Public Sub LoadDataUsingQuery()
        '------------------------------

        ClearItems()

        Dim dataService = m_DataManager.DataService

        Dim dtoList() As dtoV_ItemLastSold = Nothing
        ' The client is closed even when the call throws. The exception then propagates with the
        ' list already cleared.
        Try
            dtoList = dataService.GetV_ItemLastSolds(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            dataService.Close()
        End Try
        'Parse Data into the collection through DTO
        For Each dto As dtoV_ItemLastSold In dtoList
            NewV_ItemLastSold(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        '-------------------------
        '-------------------------
        'Gather up dto's to send to AppServer
        '------------------------------------
        Dim dtoUpList As New List(Of dtoV_ItemLastSold)
        ' Sends members with edits or newly inserted, plus everything in DeletedItems, so the
        ' server gets all three kinds in one call.
        dtoUpList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto).ToList)
        dtoUpList.AddRange((From dBo In DeletedItems Select dBo.GetDto).ToList)

        Dim WcfClient = m_DataManager.DataService
        Dim retDtos() As dtoV_ItemLastSold = Nothing
        Try
            retDtos = WcfClient.UpdateV_ItemLastSolds(dtoUpList.ToArray, m_DataManager.UserAuth)
        Finally
            WcfClient.Close()
        End Try

        ' Merges the server's reply into the list by GUID.
        MergeDtos(retDtos)

    End Sub

    ''' <summary>
    ''' Merge DTO data with business collection.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_ItemLastSold)
        '--------------------------------------------------------

        For Each dto As dtoV_ItemLastSold In dtoList
            With dto
                ' A deleted row is only dropped from DeletedItems, since it is no longer a live
                ' member.
                If .IsDeleted Then 'When calling from AppServer BLL objects that are deleted are supressed.  
                    'Remove those that have been physically deleted
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' A returned row whose GUID matches no member is added as a new member.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With

        Next

    End Sub

    ''' <summary>
    '''    Return collection member by guid
    ''' </summary>
    Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ItemLastSold
        '---------------------------------------------------------------

        Dim retv As V_ItemLastSold = Nothing
        ' With duplicate GUIDs, the first matching member is the one updated.
        Dim matchQuery = From s In Me Where s.DtoGUID = g Select s

        If matchQuery IsNot Nothing AndAlso matchQuery.Count > 0 Then
            retv = matchQuery(0)
        Else
            retv = NewV_ItemLastSold(False)
        End If
        Return retv
    End Function

    '--- For internal use to remove deleted items.

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        '---------------------------------------------------------------
        For x As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(x).DtoGUID = g Then
                DeletedItems.RemoveAt(x)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each member is copied through its own GetClone into a collection sharing this DataManager.
    ''' The query helper and order-by field are not carried over.
    ''' </summary>
    Public Function GetClone() As V_ItemLastSoldCollection
        '--------------------------------------------------------
        Dim newColl As New V_ItemLastSoldCollection(m_DataManager)
        For Each itm In Me
            newColl.Add(itm.GetClone)
        Next
        Return newColl
    End Function

#End Region


End Class
