Option Strict On
Option Explicit On

Imports GalriVik
Imports PosCommon

''' <summary>
''' OptionsCategoryCollection BO Collection class.
''' </summary>
Public Class OptionsCategoryCollection
    Inherits BindingListView(Of OptionsCategory)


    Dim m_QueryHelper As PosCommon.OptionsCategoryQueryHelper = New PosCommon.OptionsCategoryQueryHelper
    Dim m_OrderByField As String = "Name_TX"

#Region "Constructors"

    Dim m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves DataManager unset, so loading and saving throw NullReferenceException on this
    ''' instance.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region "AddNewCore"

    Protected Overrides Function AddNewCore() As Object
        ' A row added through binding gets a new GUID and defaults, and is already in the list
        ' when returned.
        Return Me.NewOptionsCategory
    End Function


    Public Function NewOptionsCategory() As OptionsCategory

        Return Me.NewOptionsCategory(True)
    End Function

    Public Function NewOptionsCategory(LoadDefaults As Boolean) As OptionsCategory
        Dim newBo As OptionsCategory
        newBo = New OptionsCategory

        newBo.ParentList = Me ' set the parent object

        If LoadDefaults Then
            ' MergeDtos relies on this GUID to find the record again among the saved results.
            newBo.DtoGUID = Guid.NewGuid
            newBo.LoadDefaults()
        End If
        Me.Add(newBo)

        Return newBo
    End Function


#End Region


#Region "Public Members"

    ''' <summary>
    '''  Query Help for OptionsCategory object.
    ''' </summary>
    ''' <returns>OptionsCategoryQueryHelper</returns>
    ''' <remarks>
    '''  Use to built Query parameters for LoadDataUsingQuery.
    ''' </remarks>
    Public ReadOnly Property Query As PosCommon.OptionsCategoryQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ''' <summary>
    ''' Gets or Sets Order by field.
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks>
    ''' To change order, set to another field name.
    ''' </remarks>
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property


    ''' <summary>
    '''  Loads data using Query Object. 
    ''' </summary>
    ''' <remarks>
    ''' Use Query to inticate what data is to be loaded.
    ''' </remarks>
    Public Sub LoadDataUsingQuery()

        ' Here we go...
        Me.ClearItems()

        Dim dtoList() As dtoOptionsCategory
        Dim DS As EmitterDataService = m_DataManager.EmitterDataService
        If DS IsNot Nothing Then ' use same remoting interface as EF
            dtoList = DS.GetOptionsCategorys(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svcClient.GetOptionsCategorys(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svcClient.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoOptionsCategory In dtoList
            ' False skips the new GUID and defaults, so each record's state comes only from its
            ' dto.
            Me.NewOptionsCategory(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' '' Loads data using Id with details
    ''' </summary>
    ''' <param name="Id">OptionsCategory Id</param>
    ''' <remarks>
    ''' Use method to return OptionsCategory will all details.
    ''' </remarks>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ' Here we go...
        Me.ClearItems()

        Dim dtoList() As dtoOptionsCategory
        Dim DS As EmitterDataService = m_DataManager.EmitterDataService
        If DS IsNot Nothing Then ' use same remoting interface as EF
            dtoList = DS.GetOptionsCategoryWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            ' Convert.ToInt32 rounds a fractional Id to even (2.5 becomes 2) and throws
            ' OverflowException outside the Int32 range.
            Try
                dtoList = svcClient.GetOptionsCategoryWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                svcClient.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoOptionsCategory In dtoList
            Me.NewOptionsCategory(False).LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Gets array of dtoOptionsCategory and Updates DataTable.
    ''' </summary>
    ''' <remarks>
    ''' Called by InstanceCollectionManager/SaveList Method
    ''' </remarks>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoOptionsCategory)
        ' Changed and inserted members go before deleted ones; an empty array is still sent when
        ' nothing changed.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto) ' include changed records
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto) ' add deleted records

        Dim dtoListInserted() As PosCommon.dtoOptionsCategory

        Dim DS As EmitterDataService = m_DataManager.EmitterDataService
        If DS IsNot Nothing Then ' use same remoting interface as EF
            dtoListInserted = DS.UpdateOptionsCategorys(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoListInserted = svcClient.UpdateOptionsCategorys(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                svcClient.Close()
            End Try
        End If
        ' Without this merge, inserted records keep their pre-save values and deleted records stay
        ' pending in DeletedItems.
        Me.MergeDtos(dtoListInserted)

    End Sub

    ''' <summary>
    ''' Updates data collection from fresh set from database.
    ''' </summary>
    ''' <param name="dtoList">Arry of dtoOptionsCategory</param>
    ''' <remarks>
    ''' Called after save to insure referenial inetgity of keys.
    ''' </remarks>
    Public Sub MergeDtos(dtoList As dtoOptionsCategory())
        For Each updateItem As PosCommon.dtoOptionsCategory In dtoList
            With updateItem
                ' Saved deletions come back flagged IsDeleted and are only removed from
                ' DeletedItems.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' Matching is by DtoGUID alone: a member with that GUID takes the saved
                    ' values, and an unknown GUID appends a new member.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(updateItem)
                End If

            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As OptionsCategory
        Dim rB As OptionsCategory = Nothing

        Dim qM = From s In Me Where s.DtoGUID = g Select s

        If qM IsNot Nothing AndAlso qM.Count > 0 Then
            rB = qM(0)
        Else
            rB = NewOptionsCategory(False)
        End If

        Return rB


    End Function

    ''' <summary>
    ''' Loops thru the Deletedem collection and remove item with matching GUID.
    ''' </summary>
    ''' <param name="g">GUID of Item</param>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards so RemoveAt cannot shift unchecked entries, and stops at the first
        ' match, so only one deleted entry per GUID is dropped.
        For y As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(y).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(y)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns a deep copy of the OptionsCategoryCollection.
    ''' </summary>
    ''' <returns>OptionsCategoryCollection</returns>
    Public Function GetClone() As OptionsCategoryCollection
        ' The copy shares this DataManager; its query helper and order field start fresh, and
        ' DeletedItems are not copied.
        Dim clone As New OptionsCategoryCollection(m_DataManager)
        For Each item As OptionsCategory In Me
            ' Add is used directly, so no ParentList, GUID or defaults are assigned here.
            clone.Add(item.GetClone())
        Next
        Return clone

    End Function

#End Region

End Class
