' Keeps a bindable list of V_User_Contact items that loads, saves and merges through the
' DataManager's data services. Each load or save prefers EmitterDataService and otherwise uses
' DataService, closing it afterwards. Items are matched by DtoGUID, so merged server results
' update existing members in place. The DataManager comes from the constructor or, failing that,
' from the parent V_User's list.
Imports GalriVik

Public Class V_User_ContactCollection
    Inherits BindingListView(Of V_User_Contact)

    Private m_QueryHelper As New PosCommon.V_User_ContactQueryHelper

    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Private m_ParentV_User As V_User

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub


    Public Sub New(parentO As V_User)
        m_ParentV_User = parentO
    End Sub

    Public Sub New()
        'Stub holder
    End Sub

#Region " Public Properties "

    ''' <summary>
    ''' Needs either a DataManager or a parent V_User whose ParentList has one; the parameterless
    ''' constructor sets neither field.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_User.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_User_Contact
    End Function

    Public Function NewV_User_Contact() As V_User_Contact
        Return NewV_User_Contact(True)
    End Function


    ''' <summary>
    ''' ParentList is set before the item is added, so every item created here is linked to this
    ''' list. Pass False when the caller fills the item from a dto right after; only True assigns a
    ''' fresh DtoGUID and runs LoadDefaults.
    ''' </summary>
    Public Function NewV_User_Contact(ByVal LoadDefaults As Boolean) As V_User_Contact
        Dim lNewV_User_Contact As New V_User_Contact
        lNewV_User_Contact.ParentList = Me

        If LoadDefaults = True Then
            lNewV_User_Contact.DtoGUID = Guid.NewGuid
            lNewV_User_Contact.LoadDefaults()
        End If

        Me.Add(lNewV_User_Contact)
        Return lNewV_User_Contact
    End Function


#End Region

#Region " Query "

    Public ReadOnly Property Query As PosCommon.V_User_ContactQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the contents with the rows matching Query.DataQuery, each row becoming a new member
    ''' filled from its dto.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim lEmitterDataService = DataManager.EmitterDataService
        Dim dtoArray As PosCommon.dtoV_User_Contact()

        If lEmitterDataService IsNot Nothing Then
            ' The emitter result is converted with ToArray, while DataService returns an array
            ' directly.
            dtoArray = lEmitterDataService.GetV_User_Contacts(Query.DataQuery, DataManager.UserAuth).ToArray
        Else

            Dim lDataService = DataManager.DataService
            Try
                dtoArray = lDataService.GetV_User_Contacts(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                ' Finally closes the DataService even if the call throws, so it is closed on every
                ' path.
                lDataService.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_User_Contact In dtoArray

            NewV_User_Contact(False).LoadDataFromDto(dto)

        Next
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but the server selects the rows by Id instead of by the
    ''' query.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim lEmitterDataService = DataManager.EmitterDataService
        Dim dtoArray As PosCommon.dtoV_User_Contact()

        If lEmitterDataService IsNot Nothing Then
            dtoArray = lEmitterDataService.GetV_User_ContactWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim lDataService = DataManager.DataService
            Try
                dtoArray = lDataService.GetV_User_ContactWithDetails(Id, DataManager.UserAuth)
            Finally
                lDataService.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_User_Contact In dtoArray

            NewV_User_Contact(False).LoadDataFromDto(dto)

        Next
    End Sub


#End Region

#Region " Update and Merge "

    ''' <summary>
    ''' Sends one batch of changed or inserted live members plus all DeletedItems, then merges the
    ''' returned dtos back by GUID. Unchanged members are not sent.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoV_User_Contact)
        dtos.AddRange((From s As V_User_Contact In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtos.AddRange((From dBo As V_User_Contact In Me.DeletedItems Select dBo.GetDto))
        Dim lEmitterDataService = DataManager.EmitterDataService
        Dim dtoArray As PosCommon.dtoV_User_Contact()
        If lEmitterDataService IsNot Nothing Then
            dtoArray = lEmitterDataService.UpdateV_User_Contacts(dtos.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim lDataService = DataManager.DataService
            Try
                dtoArray = lDataService.UpdateV_User_Contacts(dtos.ToArray, DataManager.UserAuth)
            Finally
                lDataService.Close()
            End Try
        End If

        MergeDtos(dtoArray)
    End Sub

    ''' <summary>
    ''' A dto flagged deleted clears its match from DeletedItems. Any other dto refreshes the live
    ''' member with the same GUID or, if none exists, becomes a new member. For example, returning
    ''' dtos A (updated) and B (deleted) refreshes A in place and drops B from DeletedItems.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_User_Contact())
        For Each dto As PosCommon.dtoV_User_Contact In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Compares GUIDs against live members only. If duplicates exist, the first one in list order
    ''' is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_User_Contact
        Dim dbo As V_User_Contact = Nothing

        Dim results = (From s As V_User_Contact In Me Where s.DtoGUID = g Select s)

        ' A LINQ query is never Nothing, so Count decides the case.
        If results IsNot Nothing AndAlso results.Count > 0 Then
            dbo = results(0)
        Else
            dbo = NewV_User_Contact(False)
        End If

        Return dbo
    End Function


    ''' <summary>
    ''' Scans from the end and stops after the first hit, so only the last-positioned item with that
    ''' GUID is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        Dim i As Integer = Me.DeletedItems.Count - 1
        While i >= 0
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i) 'Remove Deleted item from collection when GUID matches
                Exit While
            End If
            i -= 1
        End While

    End Sub

#End Region
#Region " Clone "
    Public Function GetClone() As V_User_ContactCollection
        ' The copy shares this DataManager field and the parent V_User, so a copy of a user-owned
        ' list still finds its DataManager. It copies only live members, not DeletedItems, the
        ' query or the order-by field.
        Dim clonedCol As New V_User_ContactCollection(m_DataManager)
        clonedCol.m_ParentV_User = m_ParentV_User
        For Each dbObject As V_User_Contact In Me
            clonedCol.Add(dbObject.GetClone)
        Next
        Return clonedCol
    End Function
#End Region

End Class
