Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

'''<summary>
''' This is the generated bindinglist class for V_PromoLocator business object.
'''</summary>
Partial Public Class V_PromoLocatorCollection
    Inherits BindingListView(Of V_PromoLocator)

#Region " Business Methods "
    Private m_QueryHelper As New PosCommon.V_PromoLocatorQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    'The datamanager is merely a common field we have put on the collection so we
    'can always easily get at it. It's a reference to the data we came from. It
    'should always be there if we used the datamanager to add this list to the form.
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

    Protected Overrides Function AddNewCore() As Object
        Return NewV_PromoLocator()
    End Function

    Public Function NewV_PromoLocator() As V_PromoLocator
        Return NewV_PromoLocator(True)
    End Function
    ''' <summary>
    ''' Pass False for rows coming from the service, so no new GUID or defaults are set before
    ''' LoadDataFromDto fills them.
    ''' </summary>
    Public Function NewV_PromoLocator(LoadDefaults As Boolean) As V_PromoLocator
        Dim newobj As New V_PromoLocator
        newobj.ParentList = Me
        If LoadDefaults Then
            newobj.DtoGUID = Guid.NewGuid
            newobj.LoadDefaults()
        End If
        Me.Add(newobj)
        Return newobj
    End Function

    Public ReadOnly Property Query() As V_PromoLocatorQueryHelper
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
        Me.ClearItems()

        Dim dtolist() As dtoV_PromoLocator
        ' This list always uses DataService, closed after each call. The parameterless constructor
        ' leaves m_DataManager Nothing, so this throws.
        With m_DataManager.DataService
            Try
                dtolist = .GetV_PromoLocators(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
        End With
        For Each dto In dtolist
            Me.NewV_PromoLocator(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtolist() As dtoV_PromoLocator
        With m_DataManager.DataService
            ' CInt rounds half to even, so an Id of 2.5 asks for 2 and 3.5 for 4; values outside
            ' the Int32 range throw OverflowException.
            Try
                dtolist = .GetV_PromoLocatorWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
        End With
        For Each dto In dtolist
            Me.NewV_PromoLocator(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Changed or inserted rows go first, then every deleted row; an empty batch is still sent.
    ''' </summary>
    Public Overrides Sub Update()
        'Convert to array
				Dim dtoList As New List(Of dtoV_PromoLocator)
				dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted) _
                         .Select(Function(s) s.GetDto))
				'Add any deleted items
				dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
				Dim dtoarray() As dtoV_PromoLocator = Nothing
				With m_DataManager.DataService
					Try
					    dtoarray = .UpdateV_PromoLocators(dtoList.ToArray, m_DataManager.UserAuth)
					Finally
					    .Close()
					End Try
					' The merge works on the array already returned, so it runs after Close.
					Me.MergeDtos(dtoarray)
				End With
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_PromoLocator)
        For Each dto As dtoV_PromoLocator In dtoList
            With dto
                If .IsDeleted Then
                    'The database has indicated that the row is deleted for some reason
                    'Regardless of local changes, it has to go. Just remove it if still here.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Matches on DtoGUID only; with duplicate GUIDs the first is used. An unknown GUID appends a
    ''' new row without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PromoLocator
        Dim retval As V_PromoLocator = Nothing
        'Scan through existing members looking for a real match
        Dim query = From s In Me Where s.DtoGUID = g
                    Select s
        If query IsNot Nothing AndAlso query.Count > 0 Then
            retval = query(0)
        Else
            'If the record is not found, then it must be a new record from the datasource
            retval = Me.NewV_PromoLocator(False)
        End If
        Return retval
    End Function

    ''' <summary>
    ''' Only DeletedItems is searched, from the end, and only the first match is removed; clearing
    ''' it keeps Update from sending the same deletion again.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the rows are copied; DeletedItems, Query and OrderbyField start fresh.
    ''' </summary>
    Public Function GetClone() As V_PromoLocatorCollection
        Dim newBindingList As New V_PromoLocatorCollection(m_DataManager)
        For Each s As V_PromoLocator In Me
            newBindingList.Add(s.GetClone)
        Next
        Return newBindingList
    End Function
#End Region
End Class
