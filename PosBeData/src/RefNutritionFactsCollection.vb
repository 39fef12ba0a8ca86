' Keeps a bindable list of RefNutritionFacts objects in step with the backend through PosCommon
' DTOs. Calls go through the DataManager's EmitterDataService when one is set, otherwise through a
' PosBeServiceClient closed in a Finally block. Both load methods clear the list and rebuild it
' from the returned DTOs. Update sends pending changes and deletions, and MergeDtos matches the
' reply to members by DtoGUID. Cloning copies each item property by property through
' TypeDescriptor instead of using an item-level clone.
Imports PosCommon
Imports System.ComponentModel
Public Class RefNutritionFactsCollection
    Inherits GalriVik.BindingListView(Of RefNutritionFacts)
    Private m_QueryHelper As New PosCommon.RefNutritionFactsQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Public Sub New()

    End Sub
    ''' <summary>
    ''' The loading and Update methods dereference m_DataManager, so backend work needs this
    ''' overload rather than the empty constructor.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        MyBase.new()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' New rows from the binding list get a fresh GUID and defaults through the True overload.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefNutritionFacts()
    End Function

    Public Function NewRefNutritionFacts() As RefNutritionFacts
        Return NewRefNutritionFacts(True)
    End Function
    ''' <summary>
    ''' False skips the GUID and defaults, leaving the member blank until LoadDataFromDto fills it;
    ''' the item is linked to this list before it is added.
    ''' </summary>
    Public Function NewRefNutritionFacts(ByVal LoadDefaults As Boolean) As RefNutritionFacts
        Dim RV As New RefNutritionFacts
        RV.ParentList = Me
        If LoadDefaults Then
            RV.DtoGUID = System.Guid.NewGuid
            RV.LoadDefaults()
        End If
        Me.Add(RV)
        Return RV
    End Function

    Public ReadOnly Property Query() As RefNutritionFactsQueryHelper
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

    ''' <summary>
    ''' Callers set up Query before calling; the list is emptied first, so a failing call still
    ''' leaves it empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoRefNutritionFacts
        Dim dmes As EmitterDataService = m_DataManager.EmitterDataService
        If Not dmes Is Nothing Then
            dtos = dmes.GetRefNutritionFactss(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ic As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ic.GetRefNutritionFactss(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ic.Close()
            End Try
        End If
        For Each dto In dtos
            Me.NewRefNutritionFacts(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Both backends are used here; the emitter takes the Decimal as is, but the client path
    ''' applies CInt, which rounds half to even (2.5 gives 2, 3.5 gives 4) and throws
    ''' OverflowException outside the Int32 range.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoRefNutritionFacts
        Dim dmes As EmitterDataService = m_DataManager.EmitterDataService
        If Not dmes Is Nothing Then
            dtos = dmes.GetRefNutritionFactsWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ic As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ic.GetRefNutritionFactsWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                ic.Close()
            End Try
        End If
        For Each dto In dtos
            Me.NewRefNutritionFacts(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Sends members with HasChanges or IsInserted plus all pending deletions in one batch, then
    ''' merges the backend's returned DTOs.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefNutritionFacts)
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim dtos() As PosCommon.dtoRefNutritionFacts
        Dim dmes As EmitterDataService = m_DataManager.EmitterDataService
        If Not dmes Is Nothing Then
            dtos = dmes.UpdateRefNutritionFactss(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else
            Dim ic As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ic.UpdateRefNutritionFactss(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ic.Close()
            End Try
        End If
        MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' Deleted DTOs clear the matching pending deletion; others update the member with the same
    ''' GUID or are added as new members.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefNutritionFacts)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Count and the index each evaluate the query; with duplicate GUIDs the first member in list
    ''' order is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefNutritionFacts
        Dim RV As RefNutritionFacts = Nothing
        Dim rl = From s In Me Where s.DtoGUID = g Select s
        If Not rl Is Nothing AndAlso rl.Count > 0 Then
            RV = rl(0)
        Else
            RV = NewRefNutritionFacts(False)
        End If
        Return RV
    End Function

    ''' <summary>
    ''' Walks DeletedItems backwards and removes only the first match found from the end.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each copy starts from NewRefNutritionFacts with a fresh GUID and defaults, then every
    ''' property TypeDescriptor exposes is copied from the source, so copied values overwrite those
    ''' defaults.
    ''' </summary>
    Public Function GetClone() As RefNutritionFactsCollection
        Dim RV As New RefNutritionFactsCollection(m_DataManager)
        Dim cpdl As PropertyDescriptorCollection
        Dim cpd As PropertyDescriptor
        ' The descriptors come once from a throwaway instance and are reused for every item.
        cpdl = TypeDescriptor.GetProperties(New RefNutritionFacts)
        For Each r As RefNutritionFacts In Me
            Dim rn As RefNutritionFacts = RV.NewRefNutritionFacts
            For Each cpd In cpdl
                cpd.SetValue(rn, cpd.GetValue(r))
            Next
        Next
        Return RV
    End Function
End Class
