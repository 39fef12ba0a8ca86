Imports System.ComponentModel
Imports GalriVik
Public Class UserObjectCollection
    Inherits BindingListView(Of UserObject)

    Private m_QueryHelper As New PosCommon.UserObjectQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' A bound grid's new-row path comes through here, so rows added there get a fresh DtoGUID,
    ''' defaults and ParentList.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewUserObject()
    End Function

    Public Function NewUserObject() As UserObject
        Return NewUserObject(True)
    End Function

    ''' <summary>
    ''' Pass False when the data will come from a DTO. No new GUID is made and LoadDefaults is
    ''' skipped, so the item keeps the DTO's DtoGUID that MergeDtos matches on. ParentList is set
    ''' and the item joins the list before any data is loaded into it.
    ''' </summary>
    Public Function NewUserObject(ByVal LoadDefaults As Boolean) As UserObject
        Dim item As New UserObject
        item.ParentList = Me
        If LoadDefaults = True Then
            item.DtoGUID = System.Guid.NewGuid 'loads the DtoGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.UserObjectQueryHelper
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
        'one way to do this is just clear the list, then run AddNew on each item in the dto collection.
        'the advantage of this is it is simple and only in memory. the db won't be touched
        'disadvantage is the number of serialization/deserializations done, as well as the parent list of the base objects wouldn't be set unless we go through all the newly created dbos and set them  prior to returning them
        Me.ClearItems()

        Dim dtoColl As PosCommon.dtoUserObject()
        Dim GoodsDataSvc = m_DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            ' Both services get Query.DataQuery as the filter together with UserAuth. The emitter
            ' result is copied to an array to match the other path.
            dtoColl = GoodsDataSvc.GetUserObjects(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            ' Using disposes the service even when the call throws.
            Using dataSvc = m_DataManager.DataService
                dtoColl = dataSvc.GetUserObjects(Me.Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If
        ' Each DTO becomes an item through NewUserObject(False), so ParentList is set and the
        ' loaded DtoGUID is kept for later merges.
        For Each item As PosCommon.dtoUserObject In dtoColl
            Me.NewUserObject(False).LoadDataFromDto(item)
        Next

    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'one way to do this is just clear the list, then run AddNew on each item in the dto collection.
        'the advantage of this is it is simple and only in memory. the db won't be touched
        'disadvantage is the number of serialization/deserializations done, as well as the parent list of the base objects wouldn't be set unless we go through all the newly created dbos and set them  prior to returning them
        Me.ClearItems()
        Dim dtoColl As PosCommon.dtoUserObject()
        Dim GoodsDataSvc = m_DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            dtoColl = GoodsDataSvc.GetUserObjectWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Using dataSvc = m_DataManager.DataService

                dtoColl = dataSvc.GetUserObjectWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If
        For Each item As PosCommon.dtoUserObject In dtoColl
            Me.NewUserObject(False).LoadDataFromDto(item)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoUserObject) 'this is the collection of changed items we will save
        ' An item is sent when HasChanges or IsInserted is set, and unchanged items are left out.
        dtoList.AddRange(From s As UserObject In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()) 'use linq to get all the changed items
        ' Deleted items go in the same call as the changed ones. They stay in DeletedItems until a
        ' returned DTO with IsDeleted and the same GUID removes them.
        dtoList.AddRange(From dBo As UserObject In Me.DeletedItems Select dBo.GetDto()) 'add any deleted items to the save collection
        Dim DtosToMerge As PosCommon.dtoUserObject()

        ' The emitter service is used when the DataManager has one. Otherwise a DataService is
        ' opened for this call and closed after it returns.
        Dim GoodsDataSvc = m_DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            DtosToMerge = GoodsDataSvc.UpdateUserObjects(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else
            Dim dataSvc = m_DataManager.DataService

            Try
                DtosToMerge = dataSvc.UpdateUserObjects(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dataSvc.Close()
            End Try
        End If

        'loop through the dtocollection that may have been reset. look for items that were inserted and need to update their primary keys into the dbo.
        Me.MergeDtos(DtosToMerge)
    End Sub

    ''' <summary>
    ''' Runs after a save. A result flagged IsDeleted is dropped from DeletedItems, and every other
    ''' result reloads the live item with the same DtoGUID, which is how inserted items pick up
    ''' values set by the service. An empty array changes nothing, and dtoList must not be Nothing.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoUserObject) 'loops through the dto's that were sent back from the save, and looks to match them with the matching changed object in the collection
        For Each dto In dtoList 'loop through the dto's returned from the save
            With dto
                If (.IsDeleted) Then 'if the dto is flagged for deletion then remove the deleted item from the collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else 'item still exists so find the object and update its keys or whatever
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' Matching is by DtoGUID only. If two items share a GUID, the first in list order wins. An
    ''' unmatched GUID appends a new item without defaults, so a save result whose GUID is not in
    ''' the list shows up as a new row.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As UserObject 'looks up the object in the collection by guid, or creates a new object and add it to the collection
        Dim dbo As UserObject = Nothing
        Dim dboColl = (From s As UserObject In Me Where s.DtoGUID = g)

        If dboColl IsNot Nothing AndAlso dboColl.Count > 0 Then
            dbo = dboColl(0)
        Else
            dbo = Me.NewUserObject(False)
        End If

        Return dbo
    End Function
    ''' <summary>
    ''' Removes at most one entry, the last-added deleted item with this GUID. A GUID that is not in
    ''' DeletedItems leaves the list unchanged. Until this runs for an item, it stays in
    ''' DeletedItems and is sent again by every later Update.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dbo = Me.DeletedItems(i)
            If dbo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' The copy shares this list's DataManager and holds clones made by each item's GetClone. They
    ''' go in through Add, not NewUserObject, so this loop does not set their ParentList. Only live
    ''' items are copied, not DeletedItems.
    ''' </summary>
    Public Function GetClone() As UserObjectCollection
        Dim newColl As New UserObjectCollection(m_DataManager) 'we will return a copy of the collection

        For Each dbo In Me
            newColl.Add(dbo.GetClone())

        Next

        Return newColl
    End Function
End Class
Public Class UserPasswordCollection
    Inherits BindingListView(Of UserPassword)

    Private m_QueryHelper As New PosCommon.UserPasswordQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentUser As User

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub


    Public Sub New(ByVal parentO As User)
        m_ParentUser = parentO
    End Sub


    Public Sub New()

    End Sub

    ''' <summary>
    ''' A list built from a parent User has no DataManager of its own and uses the one from the
    ''' parent's ParentList, so that parent must already belong to a list.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentUser.ParentList.DataManager()
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return NewUserPassword()
    End Function

    Public Function NewUserPassword() As UserPassword
        Return NewUserPassword(True)
    End Function

    ''' <summary>
    ''' Pass False when a DTO will fill the item, so its DtoGUID comes from the DTO rather than a
    ''' fresh Guid.
    ''' </summary>
    Public Function NewUserPassword(ByVal LoadDefaults As Boolean) As UserPassword
        Dim item As New UserPassword
        item.ParentList = Me
        If LoadDefaults = True Then
            item.DtoGUID = System.Guid.NewGuid 'loads the DtoGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.UserPasswordQueryHelper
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
        'one way to do this is just clear the list, then run AddNew on each item in the dto collection.
        'the advantage of this is it is simple and only in memory. the db won't be touched
        'disadvantage is the number of serialization/deserializations done, as well as the parent list of the base objects wouldn't be set unless we go through all the newly created dbos and set them  prior to returning them
        Me.ClearItems()

        Dim dtoColl As PosCommon.dtoUserPassword()
        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            dtoColl = GoodsDataSvc.GetUserPasswords(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Using dataSvc = DataManager.DataService
                dtoColl = dataSvc.GetUserPasswords(Me.Query.DataQuery, DataManager.UserAuth)
            End Using
        End If
        For Each item As PosCommon.dtoUserPassword In dtoColl
            Me.NewUserPassword(False).LoadDataFromDto(item)
        Next
    End Sub
    ''' <summary>
    ''' The same load as LoadDataUsingQuery, but through GetUserPasswordsSalt, which is given a
    ''' fixed key string in place of UserAuth.
    ''' </summary>
    Public Sub LoadDataUsingQuerySalt()
        'one way to do this is just clear the list, then run AddNew on each item in the dto collection.
        'the advantage of this is it is simple and only in memory. the db won't be touched
        'disadvantage is the number of serialization/deserializations done, as well as the parent list of the base objects wouldn't be set unless we go through all the newly created dbos and set them  prior to returning them
        Me.ClearItems()

        Dim dtoColl As PosCommon.dtoUserPassword()
        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            dtoColl = GoodsDataSvc.GetUserPasswordsSalt(Me.Query.DataQuery, "YOUR_QUERY_SALT_KEY").ToArray()
        Else
            Using dataSvc = DataManager.DataService
                dtoColl = dataSvc.GetUserPasswordsSalt(Me.Query.DataQuery, "YOUR_QUERY_SALT_KEY")
            End Using
        End If
        For Each item As PosCommon.dtoUserPassword In dtoColl
            Me.NewUserPassword(False).LoadDataFromDto(item)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'one way to do this is just clear the list, then run AddNew on each item in the dto collection.
        'the advantage of this is it is simple and only in memory. the db won't be touched
        'disadvantage is the number of serialization/deserializations done, as well as the parent list of the base objects wouldn't be set unless we go through all the newly created dbos and set them  prior to returning them
        Me.ClearItems()
        Dim dtoColl As PosCommon.dtoUserPassword()
        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            dtoColl = GoodsDataSvc.GetUserPasswordWithDetails(Id, DataManager.UserAuth).ToArray()
        Else
            Using dataSvc = DataManager.DataService

                dtoColl = dataSvc.GetUserPasswordWithDetails(Id, DataManager.UserAuth)
            End Using
        End If
        For Each item As PosCommon.dtoUserPassword In dtoColl
            Me.NewUserPassword(False).LoadDataFromDto(item)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoUserPassword) 'this is the collection of changed items we will save
        dtoList.AddRange(From s As UserPassword In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()) 'use linq to get all the changed items
        dtoList.AddRange(From dBo As UserPassword In Me.DeletedItems Select dBo.GetDto()) 'add any deleted items to the save collection
        Dim DtosToMerge As PosCommon.dtoUserPassword()

        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            DtosToMerge = GoodsDataSvc.UpdateUserPasswords(dtoList.ToArray, DataManager.UserAuth).ToArray()
        Else
            Dim dataSvc = DataManager.DataService

            Try
                DtosToMerge = dataSvc.UpdateUserPasswords(dtoList.ToArray, DataManager.UserAuth)
            Finally
                dataSvc.Close()
            End Try
        End If

        'loop through the dtocollection that may have been reset. look for items that were inserted and need to update their primary keys into the dbo.
        Me.MergeDtos(DtosToMerge)
    End Sub

    ''' <summary>
    ''' The same save as Update, but through UpdateUserPasswordsSalt with a fixed key string in
    ''' place of UserAuth. The results are merged the same way.
    ''' </summary>
    Public Sub UpdateUsingSalt()
        Dim dtoList As New List(Of PosCommon.dtoUserPassword) 'this is the collection of changed items we will save
        dtoList.AddRange(From s As UserPassword In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()) 'use linq to get all the changed items
        dtoList.AddRange(From dBo As UserPassword In Me.DeletedItems Select dBo.GetDto()) 'add any deleted items to the save collection
        Dim DtosToMerge As PosCommon.dtoUserPassword()

        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            DtosToMerge = GoodsDataSvc.UpdateUserPasswordsSalt(dtoList.ToArray, "YOUR_UPDATE_SALT_KEY").ToArray()
        Else
            Dim dataSvc = DataManager.DataService

            Try
                DtosToMerge = dataSvc.UpdateUserPasswordsSalt(dtoList.ToArray, "YOUR_UPDATE_SALT_KEY")
            Finally
                dataSvc.Close()
            End Try
        End If

        'loop through the dtocollection that may have been reset. look for items that were inserted and need to update their primary keys into the dbo.
        Me.MergeDtos(DtosToMerge)
    End Sub

    ''' <summary>
    ''' Deleted results leave DeletedItems, and all other results reload the item with the same
    ''' DtoGUID. dtoList must not be Nothing.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoUserPassword) 'loops through the dto's that were sent back from the save, and looks to match them with the matching changed object in the collection
        For Each dto In dtoList 'loop through the dto's returned from the save
            With dto
                If (.IsDeleted) Then 'if the dto is flagged for deletion then remove the deleted item from the collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else 'item still exists so find the object and update its keys or whatever
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' Matching is by DtoGUID only. The first match wins, and an unmatched GUID appends a new item
    ''' without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As UserPassword 'looks up the object in the collection by guid, or creates a new object and add it to the collection
        Dim dbo As UserPassword = Nothing
        Dim dboColl = (From s As UserPassword In Me Where s.DtoGUID = g)

        If dboColl IsNot Nothing AndAlso dboColl.Count > 0 Then
            dbo = dboColl(0)
        Else
            dbo = Me.NewUserPassword(False)
        End If

        Return dbo
    End Function
    ''' <summary>
    ''' Removes at most one deleted item, the last-added one with this GUID. Any other deleted item
    ''' stays and is sent again on the next save.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dbo = Me.DeletedItems(i)
            If dbo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Only live items are copied, through Add, so this loop does not set ParentList on the clones.
    ''' </summary>
    Public Function GetClone() As UserPasswordCollection
        Dim newColl As New UserPasswordCollection(m_DataManager) 'we will return a copy of the collection
        newColl.m_ParentUser = m_ParentUser

        For Each dbo In Me
            newColl.Add(dbo.GetClone())

        Next

        Return newColl
    End Function
End Class
Public Class VendorAddressCollection
    Inherits BindingListView(Of VendorAddress)

    Private m_QueryHelper As New PosCommon.VendorAddressQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentV_VendorMfg As V_VendorMfg

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub


    Public Sub New(ByVal parentO As V_VendorMfg)
        m_ParentV_VendorMfg = parentO
    End Sub


    Public Sub New()

    End Sub

    ''' <summary>
    ''' A list built from a parent V_VendorMfg has no DataManager of its own and uses the one from
    ''' the parent's ParentList, so that parent must already belong to a list.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_VendorMfg.ParentList.DataManager()
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return NewVendorAddress()
    End Function

    Public Function NewVendorAddress() As VendorAddress
        Return NewVendorAddress(True)
    End Function

    ''' <summary>
    ''' Pass False when a DTO will fill the item, so its DtoGUID comes from the DTO rather than a
    ''' fresh Guid.
    ''' </summary>
    Public Function NewVendorAddress(ByVal LoadDefaults As Boolean) As VendorAddress
        Dim item As New VendorAddress
        item.ParentList = Me
        If LoadDefaults = True Then
            item.DtoGUID = System.Guid.NewGuid 'loads the DtoGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.VendorAddressQueryHelper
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
        'one way to do this is just clear the list, then run AddNew on each item in the dto collection.
        'the advantage of this is it is simple and only in memory. the db won't be touched
        'disadvantage is the number of serialization/deserializations done, as well as the parent list of the base objects wouldn't be set unless we go through all the newly created dbos and set them  prior to returning them
        Me.ClearItems()

        Dim dtoColl As PosCommon.dtoVendorAddress()
        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            dtoColl = GoodsDataSvc.GetVendorAddresss(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Using dataSvc = DataManager.DataService
                dtoColl = dataSvc.GetVendorAddresss(Me.Query.DataQuery, DataManager.UserAuth)
            End Using
        End If
        For Each item As PosCommon.dtoVendorAddress In dtoColl
            Me.NewVendorAddress(False).LoadDataFromDto(item)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'one way to do this is just clear the list, then run AddNew on each item in the dto collection.
        'the advantage of this is it is simple and only in memory. the db won't be touched
        'disadvantage is the number of serialization/deserializations done, as well as the parent list of the base objects wouldn't be set unless we go through all the newly created dbos and set them  prior to returning them
        Me.ClearItems()
        Dim dtoColl As PosCommon.dtoVendorAddress()
        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            dtoColl = GoodsDataSvc.GetVendorAddressWithDetails(Id, DataManager.UserAuth).ToArray()
        Else
            Using dataSvc = DataManager.DataService

                dtoColl = dataSvc.GetVendorAddressWithDetails(Id, DataManager.UserAuth)
            End Using
        End If
        For Each item As PosCommon.dtoVendorAddress In dtoColl
            Me.NewVendorAddress(False).LoadDataFromDto(item)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoVendorAddress) 'this is the collection of changed items we will save
        dtoList.AddRange(From s As VendorAddress In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()) 'use linq to get all the changed items
        dtoList.AddRange(From dBo As VendorAddress In Me.DeletedItems Select dBo.GetDto()) 'add any deleted items to the save collection
        Dim DtosToMerge As PosCommon.dtoVendorAddress()

        Dim GoodsDataSvc = DataManager.EmitterDataService
        If GoodsDataSvc IsNot Nothing Then
            DtosToMerge = GoodsDataSvc.UpdateVendorAddresss(dtoList.ToArray, DataManager.UserAuth).ToArray()
        Else
            Dim dataSvc = DataManager.DataService

            Try
                DtosToMerge = dataSvc.UpdateVendorAddresss(dtoList.ToArray, DataManager.UserAuth)
            Finally
                dataSvc.Close()
            End Try
        End If

        'loop through the dtocollection that may have been reset. look for items that were inserted and need to update their primary keys into the dbo.
        Me.MergeDtos(DtosToMerge)
    End Sub

    ''' <summary>
    ''' Deleted results leave DeletedItems, and all other results reload the item with the same
    ''' DtoGUID. dtoList must not be Nothing.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoVendorAddress) 'loops through the dto's that were sent back from the save, and looks to match them with the matching changed object in the collection
        For Each dto In dtoList 'loop through the dto's returned from the save
            With dto
                If (.IsDeleted) Then 'if the dto is flagged for deletion then remove the deleted item from the collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else 'item still exists so find the object and update its keys or whatever
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' Matching is by DtoGUID only. The first match wins, and an unmatched GUID appends a new item
    ''' without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As VendorAddress 'looks up the object in the collection by guid, or creates a new object and add it to the collection
        Dim dbo As VendorAddress = Nothing
        Dim dboColl = (From s As VendorAddress In Me Where s.DtoGUID = g)

        If dboColl IsNot Nothing AndAlso dboColl.Count > 0 Then
            dbo = dboColl(0)
        Else
            dbo = Me.NewVendorAddress(False)
        End If

        Return dbo
    End Function
    ''' <summary>
    ''' Removes at most one deleted item, the last-added one with this GUID. Any other deleted item
    ''' stays and is sent again on the next save.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dbo = Me.DeletedItems(i)
            If dbo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Only live items are copied, through Add, so this loop does not set ParentList on the clones.
    ''' </summary>
    Public Function GetClone() As VendorAddressCollection
        Dim newColl As New VendorAddressCollection(m_DataManager) 'we will return a copy of the collection
        newColl.m_ParentV_VendorMfg = m_ParentV_VendorMfg

        For Each dbo In Me
            newColl.Add(dbo.GetClone())

        Next

        Return newColl
    End Function
End Class
