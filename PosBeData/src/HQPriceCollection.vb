''' <summary>
''' Mirrors server-side HQPrice records as a bindable list, fetching them through PosBeServiceClient
''' with the credentials held by the owning DataManager. Loading by query or by Id discards the
''' current items and appends one item per returned DTO. Saving collects changed, inserted and
''' deleted items, sends them together and folds the reply back in. Items are matched to DTOs by
''' DtoGUID, which NewHQPrice generates for user-created rows but does not assign for rows about to
''' be filled from the server.
''' </summary>
Public Class HQPriceCollection
        Inherits GalriVik.BindingListView(Of HQPrice)
    Private m_QueryHelper As New PosCommon.HQPriceQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()
        ' default constructor for databinding
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return NewHQPrice()
    End Function
    Public Function NewHQPrice() As HQPrice
        Return NewHQPrice(True)
    End Function
    Public Function NewHQPrice(ByVal LoadDefaults As Boolean) As HQPrice
        Dim o As New HQPrice
        o.ParentList = Me
        If LoadDefaults = True Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        ' MyBase.Add is used directly, so the new item is already in the list before the caller
        ' loads it from a DTO.
        MyBase.Add(o)
        Return o
    End Function
        Public ReadOnly Property Query() As PosCommon.HQPriceQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ' Clearing first means a failed service call leaves the list empty rather than holding the
        ' previous rows.
        Me.ClearItems()
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As PosCommon.dtoHQPrice
        Try
            dtos = s.GetHQPrices( _
      Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        ' The loop expects a non-null array; a Nothing result would throw here.
        For Each dto In dtos
            NewHQPrice(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As PosCommon.dtoHQPrice
        Try
            dtos = s.GetHQPriceWithDetails( _
                System.Convert.ToInt32(Id), m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        For Each dto In dtos
            NewHQPrice(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoHQPrice)
        dtos.AddRange((From bo In Me Where bo.HasChanges Or bo.IsInserted Select bo.GetDto))
        ' Deleted items are sent as DTOs too, so removals reach the server in the same call as
        ' edits.
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim ldtos() As PosCommon.dtoHQPrice
        Try
            ldtos = s.UpdateHQPrices(dtos.ToArray, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        MergeDtos(ldtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoHQPrice())
        For Each dto In dtoList
            With dto
                ' A deleted DTO in the reply means the removal was processed, so the matching
                ' pending entry is dropped; any other DTO refreshes the item with that GUID or, if
                ' none exists yet, becomes a new item at the end.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As HQPrice
        Dim lo As HQPrice = Nothing
        Dim loc = (From s In Me Where s.DtoGUID = g Select s)
        ' loc is never Nothing here, so only Count decides between reusing the first match and
        ' appending a blank item that the caller then fills.
        If loc IsNot Nothing AndAlso loc.Count > 0 Then
            lo = loc(0)
        Else
            lo = Me.NewHQPrice(False)
        End If
        Return lo
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i) : Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As HQPriceCollection
        ' The copy shares this DataManager but starts with its own Query helper and an empty
        ' OrderbyField.
        Dim retcol As New HQPriceCollection(m_DataManager)
        For Each dbo As HQPrice In Me
            retcol.Add(dbo.GetClone())
        Next
        Return retcol
    End Function
   End Class
