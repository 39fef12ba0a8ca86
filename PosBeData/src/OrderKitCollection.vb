Option Strict On
Option Explicit On

Imports GalriVik
Imports PosCommon

''' <summary>
''' OrderKitCollection BO Collection class.
''' </summary>
Public Class OrderKitCollection
    Inherits BindingListView(Of OrderKit)


    Dim m_QueryHelper As PosCommon.OrderKitQueryHelper = New PosCommon.OrderKitQueryHelper
    ''' <summary>
    ''' Starts empty, unlike the option lists, which default to Name_TX.
    ''' </summary>
    Dim m_OrderByField As String = ""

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
        Return Me.NewOrderKit
    End Function


    Public Function NewOrderKit() As OrderKit

        Return Me.NewOrderKit(True)
    End Function

    Public Function NewOrderKit(LoadDefaults As Boolean) As OrderKit
        Dim newBo As OrderKit
        newBo = New OrderKit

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
    '''  Query Help for OrderKit object.
    ''' </summary>
    ''' <returns>OrderKitQueryHelper</returns>
    ''' <remarks>
    '''  Use to built Query parameters for LoadDataUsingQuery.
    ''' </remarks>
    Public ReadOnly Property Query As PosCommon.OrderKitQueryHelper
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

        Dim dtoList() As dtoOrderKit
        Dim DS As EmitterDataService = m_DataManager.EmitterDataService
        If DS IsNot Nothing Then ' use same remoting interface as EF
            dtoList = DS.GetOrderKits(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svcClient.GetOrderKits(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svcClient.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoOrderKit In dtoList
            ' False skips the new GUID and defaults, so each record's state comes only from its
            ' dto.
            Me.NewOrderKit(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' '' Loads data using Id with details
    ''' </summary>
    ''' <param name="Id">OrderKit Id</param>
    ''' <remarks>
    ''' Use method to return OrderKit will all details.
    ''' </remarks>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ' Here we go...
        Me.ClearItems()

        Dim dtoList() As dtoOrderKit
        Dim DS As EmitterDataService = m_DataManager.EmitterDataService
        If DS IsNot Nothing Then ' use same remoting interface as EF
            dtoList = DS.GetOrderKitWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            ' Convert.ToInt32 rounds a fractional Id to even (2.5 becomes 2) and throws
            ' OverflowException outside the Int32 range.
            Try
                dtoList = svcClient.GetOrderKitWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                svcClient.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoOrderKit In dtoList
            Me.NewOrderKit(False).LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Gets array of dtoOrderKit and Updates DataTable.
    ''' </summary>
    ''' <remarks>
    ''' Called by InstanceCollectionManager/SaveList Method
    ''' </remarks>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoOrderKit)
        ' Changed and inserted members go before deleted ones; an empty array is still sent when
        ' nothing changed.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto) ' include changed records
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto) ' add deleted records

        Dim dtoListInserted() As PosCommon.dtoOrderKit

        Dim DS As EmitterDataService = m_DataManager.EmitterDataService
        If DS IsNot Nothing Then ' use same remoting interface as EF
            dtoListInserted = DS.UpdateOrderKits(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoListInserted = svcClient.UpdateOrderKits(dtoList.ToArray, m_DataManager.UserAuth)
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
    ''' <param name="dtoList">Arry of dtoOrderKit</param>
    ''' <remarks>
    ''' Called after save to insure referenial inetgity of keys.
    ''' </remarks>
    Public Sub MergeDtos(dtoList As dtoOrderKit())
        For Each updateItem As PosCommon.dtoOrderKit In dtoList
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

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As OrderKit
        Dim rB As OrderKit = Nothing

        Dim qM = From s In Me Where s.DtoGUID = g Select s

        If qM IsNot Nothing AndAlso qM.Count > 0 Then
            rB = qM(0)
        Else
            rB = NewOrderKit(False)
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
    ''' Returns a deep copy of the OrderKitCollection.
    ''' </summary>
    ''' <returns>OrderKitCollection</returns>
    Public Function GetClone() As OrderKitCollection
        ' The copy shares this DataManager; its query helper and order field start fresh, and
        ' DeletedItems are not copied.
        Dim clone As New OrderKitCollection(m_DataManager)
        For Each item As OrderKit In Me
            ' Add is used directly, so no ParentList, GUID or defaults are assigned here.
            clone.Add(item.GetClone())
        Next
        Return clone

    End Function

#End Region

End Class
