' Keeps a bindable list of HQ categories in step with the back-end service. Unlike the gift card
' lists, every call goes only through a PosBeServiceClient taken from the DataManager and closed
' in Finally. The load methods clear and refill the list from returned DTOs. Update sends changed,
' inserted and deleted categories in one batch, and MergeDtos matches the results back to members
' by DtoGUID.
Imports GalriVik


Public Class HQCategoryCollection
    Inherits BindingListView(Of HQCategory)


#Region " Private Variables "
    Private m_QueryHelper As New PosCommon.HQCategoryQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' This is dereferenced by every load and update, so the parameterless constructor leaves a
    ''' list that cannot call them.
    ''' </summary>
    Private m_DataManager As DataManager
#End Region

#Region " Constructors "

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

#End Region

#Region " Public Properties "

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region " AddNewCore "
    Protected Overrides Function AddNewCore() As Object
        Return NewHQCategory()
    End Function

    Public Function NewHQCategory() As HQCategory
        Return NewHQCategory(True)
    End Function

    ''' <summary>
    ''' A new DtoGUID is assigned only when defaults are loaded. This is what lets MergeDtos match a
    ''' locally inserted category to its returned DTO.
    ''' </summary>
    Public Function NewHQCategory(ByVal LoadDefaults As Boolean) As HQCategory
        Dim dBo As HQCategory = New HQCategory
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function
#End Region

#Region " Query / Order By "



    Public ReadOnly Property Query() As PosCommon.HQCategoryQueryHelper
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

#End Region

#Region " Load Methods "


    ''' <summary>
    ''' The list is emptied before the call, so if the call throws, it stays empty. The exception
    ''' propagates after Finally closes the client, so the loop never sees a Nothing array.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim cli As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQCategory = Nothing
        Try
            dtoList = cli.GetHQCategorys(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            cli.Close()
        End Try
        For Each dto As PosCommon.dtoHQCategory In dtoList
            NewHQCategory(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' For the category identified by Id with its details, the same clear, fetch and fill steps
    ''' apply. None or several DTOs may be returned.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim cli As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQCategory = Nothing
        Try
            dtoList = cli.GetHQCategoryWithDetails(Id, m_DataManager.UserAuth)
        Finally
            cli.Close()
        End Try
        For Each dto As PosCommon.dtoHQCategory In dtoList
            NewHQCategory(False).LoadDataFromDto(dto)
        Next
    End Sub


#End Region

#Region " Update and Merge "
    ''' <summary>
    ''' The batch is every category that HasChanges or IsInserted, then each one in DeletedItems. It
    ''' is sent even when empty, and the reply is merged back.
    ''' </summary>
    Public Overrides Sub Update()


        Dim dtoList As List(Of PosCommon.dtoHQCategory) = New List(Of PosCommon.dtoHQCategory)

        dtoList.AddRange((From s As HQCategory In Me
                         Where (s.HasChanges = True) Or (s.IsInserted = True)
                         Select s.GetDto()))

        dtoList.AddRange((From dBo As HQCategory In Me.DeletedItems
                         Select dBo.GetDto()))

        Dim cli As PosBeServiceClient = m_DataManager.DataService
        Dim dtoUpdatedList() As PosCommon.dtoHQCategory = Nothing
        Try
            dtoUpdatedList = cli.UpdateHQCategorys(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            cli.Close()
        End Try
        MergeDtos(dtoUpdatedList)

    End Sub

    ''' <summary>
    ''' A deleted DTO removes its DeletedItems entry. Any other reloads the member with the same
    ''' DtoGUID, or a new category if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoHQCategory)
        For Each dto As PosCommon.dtoHQCategory In dtoList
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
    ''' This returns the first GUID match, or else a freshly appended category without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As HQCategory
        Dim dBo As HQCategory = Nothing
        Dim linqList As IEnumerable(Of HQCategory)

        linqList = (From s As HQCategory In Me
                     Where (s.DtoGUID = g)
                     Select s)
        If linqList IsNot Nothing AndAlso linqList.Count > 0 Then
            dBo = linqList(0)
        Else
            dBo = Me.NewHQCategory(False)
        End If
        Return dBo
    End Function

    ''' <summary>
    ''' Walking from the end, this removes only the last entry with this GUID and stops.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = MyBase.DeletedItems.Count - 1 To 0 Step -1
            If MyBase.DeletedItems.Item(i).DtoGUID = g Then
                MyBase.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


#End Region

#Region " Clone "
    ''' <summary>
    ''' The copy shares the DataManager, and each category is cloned with GetClone.
    ''' </summary>
    Public Function GetClone() As HQCategoryCollection
        Dim cloneCollection As New HQCategoryCollection(m_DataManager)
        For Each item As HQCategory In Me
            cloneCollection.Add(item.GetClone)
        Next
        Return cloneCollection
    End Function

#End Region

End Class
