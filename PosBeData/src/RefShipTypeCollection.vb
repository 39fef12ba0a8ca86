' Keeps ship-type records in a bindable list and moves them to and from a back-end, which is the
' data manager's EmitterDataService when it exists and otherwise a PosBeServiceClient closed after
' each call. Loading clears the list and adds one member per returned DTO. Update sends pending
' inserts, edits and deletions, then MergeDtos folds the returned DTOs back in by DtoGUID. Every
' member is created through NewRefShipType, which sets its ParentList to this list. TrackPackage
' turns a member's URL template into a tracking address and opens it.
Imports Newtonsoft.Json
Imports GalriVik
Public Class RefShipTypeCollection
    Inherits BindingListView(Of RefShipType)
    Private m_QueryHelper As New PosCommon.RefShipTypeQueryHelper
    Private m_OrderByField As String = "Name_TX"
    Private m_DataManager As DataManager

    ' Constructor
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Sends the list's add-new path through NewRefShipType, so a row added from a bound control
    ''' gets a new GUID and defaults and is already in the list when returned.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefShipType()
    End Function

    Public Function NewRefShipType() As RefShipType

        Return NewRefShipType(True)
    End Function

    Public Function NewRefShipType(ByVal LoadDefaults As Boolean) As RefShipType

        Dim p As New RefShipType
        p.ParentList = Me

        ' Load and merge paths pass False and fill the member from a DTO right after, so no GUID
        ' or defaults are set; with True the GUID is assigned before LoadDefaults runs.
        If LoadDefaults Then
            p.DtoGUID = Guid.NewGuid
            p.LoadDefaults()
        End If

        Me.Add(p)

        Return p
    End Function

    Public ReadOnly Property Query() As PosCommon.RefShipTypeQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ''' <summary>
    ''' Type in the name of a field that the results will be orderd by. OPTIONAL
    ''' </summary>
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim EDS = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoRefShipType
        If EDS IsNot Nothing Then
            dtoList = EDS.GetRefShipTypes(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.GetRefShipTypes(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        For Each i In dtoList
            Me.NewRefShipType(False).LoadDataFromDto(i)
        Next
    End Sub
    ''' <summary>
    ''' Always uses the service client, never the emitter. CInt turns Id into an Integer, so "12"
    ''' works, "12.5" becomes 12 by rounding half to even, and non-numeric text throws
    ''' InvalidCastException before the request is sent.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoRefShipType
        Try
            dtoList = svc.GetRefShipTypeWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        For Each i In dtoList
            Me.NewRefShipType(False).LoadDataFromDto(i)
        Next

    End Sub
    Public Overrides Sub Update()
        Dim upd As New List(Of PosCommon.dtoRefShipType)
        ' Only rows flagged HasChanges or IsInserted are sent, with every item in DeletedItems
        ' appended; with nothing pending, an empty array still goes to the back-end.
        upd.AddRange(From s In Me Where s.HasChanges Or s.IsInserted _
                     Select s.GetDto)

        upd.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim EDS = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoRefShipType
        If EDS IsNot Nothing Then
            dtoList = EDS.UpdateRefShipTypes(upd.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.UpdateRefShipTypes(upd.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' Merge the collection to match the dtoList. Used when data is returned from a Save operation.
    ''' </summary>
    ''' <param name="dtoList"></param>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefShipType)
        For Each d In dtoList
            ' try to find the matching record in the collection
            With d
                ' A deleted DTO coming back is dropped from DeletedItems, so the next Update does
                ' not send it again; every other DTO reloads its matching member or a newly
                ' appended one.
                If .IsDeleted Then
                    ' it this item has been marked for deletion then we should remove by the guid.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(d)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefShipType

        Dim result As RefShipType = Nothing
        Dim rList = From s In Me Where s.DtoGUID = g Select s
        ' The first match in list order wins. For example, a new member saved with GUID G comes
        ' back as a DTO carrying G, which reloads that same member instead of adding a second; a
        ' GUID not in the list appends a new member.
        If rList IsNot Nothing AndAlso rList.Count > 0 Then
            result = rList(0)
        Else
            result = Me.NewRefShipType(False)
        End If
        Return result
    End Function
    ''' <summary>
    ''' Remove a deleted item from the deleted item collection by the DtoGuid
    ''' </summary>
    ''' <param name="g">The DtoGUID of the item to be removed</param>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next

    End Sub
    Public Function GetClone() As RefShipTypeCollection
        Dim result As New RefShipTypeCollection(m_DataManager)
        For Each i In Me
            result.Add(i.GetClone)
        Next
        Return result
    End Function
    ''' <summary>
    ''' Every member whose Ref_Ship_CD equals ShipCd is opened, so duplicate codes open several
    ''' pages. The template text "[Tracking Number]" is replaced, so "track?n=[Tracking Number]"
    ''' with "1Z9" gives "track?n=1Z9", and Process.Start hands it to the default handler. Any
    ''' exception is logged and ends the loop.
    ''' </summary>
    Public Sub TrackPackage(ByVal TrackingNr As String, ByVal ShipCd As String)
        Try
            For Each S In Me
                If S.Ref_Ship_CD = ShipCd Then
                    ' A Nothing template compares equal to String.Empty in Visual Basic, so it is
                    ' skipped as well.
                    If S.Tracking_Url_TX <> String.Empty Then
                        Dim trackPath As String = S.Tracking_Url_TX.Replace("[Tracking Number]", TrackingNr)
                        If trackPath <> String.Empty Then
                            Process.Start(trackPath)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Logging.WriteException("Track Package", ex, m_DataManager)
        End Try
    End Sub
End Class
