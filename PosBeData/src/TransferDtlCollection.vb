' Keeps one bindable list of TransferDtl members, loads it from the data service and sends its
' changes back. Each load empties the list and rebuilds members from the returned dtos. Update
' sends the changed, inserted and deleted members in one call, then merges the replies by DtoGUID.
' Calls go to the emitter service when the DataManager has one, otherwise to the data service,
' which is closed after each call.
Option Explicit On
Option Strict On

Imports GalriVik
Imports PosCommon

Public Class TransferDtlCollection
    Inherits BindingListView(Of TransferDtl)

#Region "Fields"
    Private m_QueryHelper As New TransferDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only by the parent-Transfer constructor or by GetClone, and read only as the DataManager
    ''' fallback.
    ''' </summary>
    Private m_ParentTransfer As Transfer
#End Region

#Region "Constructors"
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As Transfer)
        m_ParentTransfer = parentO
    End Sub
    Sub New()
    End Sub

#End Region

    ''' <summary>
    ''' This is worked out on every read: the stored DataManager wins, else the parent Transfer's
    ''' list supplies one. If neither is set, the read throws a NullReferenceException, so service
    ''' calls need one of them.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentTransfer.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

#Region "Data Methods"
    ''' <summary>
    ''' The binding list calls this when a bound control adds a row, so those rows get a GUID and
    ''' defaults too.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTransferDtl()
    End Function

    Public Function NewTransferDtl() As TransferDtl
        Return NewTransferDtl(True)
    End Function
    ''' <summary>
    ''' False skips the GUID and defaults, because the load and merge paths fill the item from a dto
    ''' straight after.
    ''' </summary>
    Public Function NewTransferDtl(ByVal LoadDefaults As Boolean) As TransferDtl
        Dim NewItem As New TransferDtl
        NewItem.ParentList = Me

        If LoadDefaults = True Then
            NewItem.DtoGUID = Guid.NewGuid
            NewItem.LoadDefaults()
        End If

        ' The item is added before it is returned, so even a discarded result stays in the list.
        Me.Add(NewItem)

        Return NewItem
    End Function
    Public ReadOnly Property Query() As TransferDtlQueryHelper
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

        '  Reset the collection to empty
        Me.ClearItems()

        Dim emsClient As EmitterDataService = DataManager.EmitterDataService
        Dim dtos As dtoTransferDtl()
        If emsClient IsNot Nothing Then
            dtos = emsClient.GetTransferDtls(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    ' Finally closes the client even when the call throws; the emitter path
                    ' instead converts its result with ToArray.
                    dtos = .GetTransferDtls(Me.Query.DataQuery, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoTransferDtl In dtos
            Me.NewTransferDtl(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        '  Reset the collection to empty
        Me.ClearItems()

        Dim emsClient As EmitterDataService = DataManager.EmitterDataService
        Dim dtos As dtoTransferDtl()
        If emsClient IsNot Nothing Then
            dtos = emsClient.GetTransferDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    ' CInt rounds the Decimal Id, with halves going to even (2.5 becomes 2), and
                    ' throws OverflowException outside the Int32 range. The emitter call above
                    ' gets the Decimal unchanged.
                    dtos = .GetTransferDtlWithDetails(CInt(Id), DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoTransferDtl In dtos
            Me.NewTransferDtl(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()

        'Create a list of dtos from the collection
        Dim list As New List(Of dtoTransferDtl)
        ' Unchanged members are not sent; removed members travel from DeletedItems after the
        ' changed and inserted ones.
        list.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        list.AddRange((From dBo As TransferDtl In Me.DeletedItems Select dBo.GetDto))

        ' Update
        Dim returnDtos As dtoTransferDtl()
        Dim emsClient As EmitterDataService = DataManager.EmitterDataService
        If emsClient IsNot Nothing Then
            returnDtos = emsClient.UpdateTransferDtls(list.ToArray, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    returnDtos = .UpdateTransferDtls(list.ToArray, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        'Merge the returned dtos back into the collection
        Me.MergeDtos(returnDtos)

    End Sub

    ''' <summary>
    ''' A dto marked deleted only drops its entry from DeletedItems. Any other dto refreshes the
    ''' member with the same DtoGUID or, if none exists, becomes a new member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoTransferDtl)
        For Each dto As dtoTransferDtl In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim ExistingChildDto As TransferDtl = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    ExistingChildDto.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TransferDtl
        Dim dto As TransferDtl = Nothing

        Dim Result = (From s In Me Where s.DtoGUID = g Select s)
        ' Count and Result(0) each run the query again. With duplicate GUIDs the first member in
        ' list order wins, and a miss adds a member to the list.
        If Result IsNot Nothing AndAlso Result.Count > 0 Then
            dto = Result(0)
        Else
            dto = Me.NewTransferDtl(False)
        End If
        Return dto
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(n).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(n)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Clone"
    ''' <summary>
    ''' The clone gets m_DataManager as stored and the parent transfer, so the parent fallback
    ''' still finds its DataManager. It gets no DeletedItems, so deletions are not sent from the
    ''' clone.
    ''' </summary>
    Public Function GetClone() As TransferDtlCollection
        GetClone = New TransferDtlCollection(m_DataManager)
        GetClone.m_ParentTransfer = m_ParentTransfer
        For Each s As TransferDtl In Me
            GetClone.Add(s.GetClone)
        Next
    End Function
#End Region

End Class
