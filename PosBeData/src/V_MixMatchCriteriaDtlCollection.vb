' Keeps a bindable list of V_MixMatchCriteriaDtl items and moves them to and from a data service
' as DTOs. Each load clears the list, fetches DTOs through DataManager.EmitterDataService when
' that is set and otherwise through DataManager.DataService, and turns each DTO into a new item.
' Update sends only changed, inserted and deleted items. MergeDtos then folds the returned DTOs
' back in by DtoGUID: deleted ones leave DeletedItems, and the rest overwrite their matching item
' or are appended. The DataManager comes either from the constructor or from the parent criteria's
' owning list, so one of the first two constructors must have run before any load or update.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon

Public Class V_MixMatchCriteriaDtlCollection
    Inherits BindingListView(Of V_MixMatchCriteriaDtl)

    Private m_QueryHelper As New PosCommon.V_MixMatchCriteriaDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentMixMatchCriteria As MixMatchCriteria
    ''' <summary>
    ''' Top-level list that holds its data manager directly.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Child list of a MixMatchCriteria; its DataManager is looked up through that parent on each
    ''' access.
    ''' </summary>
    Public Sub New(ByVal parentO As MixMatchCriteria)
        m_ParentMixMatchCriteria = parentO
    End Sub
    Public Sub New() 'Used for deserialization
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            ' A null field means the list was built from a parent, and that parent must itself
            ' belong to a list with a DataManager, or this Get throws.
            If m_DataManager Is Nothing Then
                Return m_ParentMixMatchCriteria.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    ''' <summary>
    ''' Routes the binding list's AddNew, such as a grid's new row, through the defaulting factory,
    ''' so the new row gets a fresh DtoGUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_MixMatchCriteriaDtl()
    End Function
    Public Function NewV_MixMatchCriteriaDtl() As V_MixMatchCriteriaDtl
        Return NewV_MixMatchCriteriaDtl(True)
    End Function
    Public Function NewV_MixMatchCriteriaDtl(ByVal LoadDefaults As Boolean) As V_MixMatchCriteriaDtl
        Dim oNewV_MixMatchCriteriaDtl As New V_MixMatchCriteriaDtl
        oNewV_MixMatchCriteriaDtl.ParentList = Me
        ' Loaders pass False because LoadDataFromDto fills the item next; only rows created new
        ' get a new GUID and defaults.
        If LoadDefaults = True Then
            oNewV_MixMatchCriteriaDtl.DtoGUID = System.Guid.NewGuid
            oNewV_MixMatchCriteriaDtl.LoadDefaults()
        End If
        Me.Add(oNewV_MixMatchCriteriaDtl)
        Return oNewV_MixMatchCriteriaDtl
    End Function
    Public ReadOnly Property Query() As PosCommon.V_MixMatchCriteriaDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ' Clearing first makes a reload replace the list rather than add to it.
        Me.ClearItems()
        Dim oS = DataManager.EmitterDataService
        Dim oDto() As PosCommon.dtoV_MixMatchCriteriaDtl
        ' The emitter's result is converted with ToArray, while the plain service client is closed
        ' in Finally so it is released even when the call throws.
        If oS IsNot Nothing Then
            oDto = oS.GetV_MixMatchCriteriaDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim oD = DataManager.DataService
            Try
                oDto = oD.GetV_MixMatchCriteriaDtls(Query.DataQuery, DataManager.UserAuth)
            Finally
                oD.Close()
            End Try
        End If

        For Each odt As PosCommon.dtoV_MixMatchCriteriaDtl In oDto
            Me.NewV_MixMatchCriteriaDtl(False).LoadDataFromDto(odt)
        Next
    End Sub
    Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim oS = DataManager.EmitterDataService
        Dim oDto() As PosCommon.dtoV_MixMatchCriteriaDtl
        If oS IsNot Nothing Then
            oDto = oS.GetV_MixMatchCriteriaDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim oD = DataManager.DataService
            Try
                oDto = oD.GetV_MixMatchCriteriaDtlWithDetails(Id, DataManager.UserAuth)
            Finally
                oD.Close()
            End Try
        End If

        For Each oV_MixMatchCriteriaDtl As PosCommon.dtoV_MixMatchCriteriaDtl In oDto
            Me.NewV_MixMatchCriteriaDtl(False).LoadDataFromDto(oV_MixMatchCriteriaDtl)
        Next
    End Sub
    Overrides Sub Update()
        Dim olstV_MixMatchCriteriaDtlDto As New System.Collections.Generic.List(Of PosCommon.dtoV_MixMatchCriteriaDtl)
        ' Unchanged items are not sent; for example, two edited items, one new item and one
        ' deleted item give four DTOs in a single call.
        olstV_MixMatchCriteriaDtlDto.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        olstV_MixMatchCriteriaDtlDto.AddRange((From dBo As V_MixMatchCriteriaDtl In Me.DeletedItems Select dBo.GetDto))
        Dim oS = DataManager.EmitterDataService
        Dim o() As PosCommon.dtoV_MixMatchCriteriaDtl
        If oS IsNot Nothing Then
            o = oS.UpdateV_MixMatchCriteriaDtls(olstV_MixMatchCriteriaDtlDto.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim oD = DataManager.DataService
            Try
                o = oD.UpdateV_MixMatchCriteriaDtls(olstV_MixMatchCriteriaDtlDto.ToArray, DataManager.UserAuth)
            Finally
                oD.Close()
            End Try
        End If

        ' Applies the server's reply to the list, so items matched by GUID pick up the returned
        ' values.
        MergeDtos(o)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_MixMatchCriteriaDtl)
        For Each odto As PosCommon.dtoV_MixMatchCriteriaDtl In dtoList
            With odto
                ' A DTO flagged deleted only clears its local DeletedItems entry; any other DTO
                ' updates or adds the item with its GUID.
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(odto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_MixMatchCriteriaDtl
        Dim oV_MixMatchCriteriaDtl As V_MixMatchCriteriaDtl = Nothing
        ' The first item with the GUID wins; if none matches, an item is appended without
        ' defaults, and the caller then loads it.
        Dim oMatching = (From s In Me Where s.DtoGUID = g Select s)
        If oMatching IsNot Nothing AndAlso oMatching.Count > 0 Then
            oV_MixMatchCriteriaDtl = oMatching(0)
        Else
            oV_MixMatchCriteriaDtl = NewV_MixMatchCriteriaDtl(False)
        End If
        Return oV_MixMatchCriteriaDtl
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks DeletedItems from the end and stops at the first hit, so only one entry per GUID
        ' is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The copy shares this list's data manager field and parent MixMatchCriteria, so a copy of a
    ''' criteria-owned list still finds its data manager. Items are added with Add rather than
    ''' NewV_MixMatchCriteriaDtl, so this method does not set their ParentList.
    ''' </summary>
    Public Function GetClone() As V_MixMatchCriteriaDtlCollection
        Dim oV_MixMatchCriteriaDtlColl As New V_MixMatchCriteriaDtlCollection(m_DataManager)
        oV_MixMatchCriteriaDtlColl.m_ParentMixMatchCriteria = m_ParentMixMatchCriteria
        ' Only current items are copied, not DeletedItems, so an Update on the copy sends no
        ' deletions.
        For Each oV_MixMatchCriteriaDtl In Me
            oV_MixMatchCriteriaDtlColl.Add(oV_MixMatchCriteriaDtl.GetClone)
        Next
        Return oV_MixMatchCriteriaDtlColl
    End Function
End Class
