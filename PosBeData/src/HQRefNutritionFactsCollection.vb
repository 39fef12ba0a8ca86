''' <summary>
''' Provides the HQRefNutritionFacts list that UI bindings edit and that round-trips to
''' PosBeService. Reads go through LoadDataUsingQuery with the criteria in Query, or through
''' LoadDataWithDetails with a numeric Id, and each replaces the whole contents. Writes go through
''' Update, which relies on MergeDtos and the GUID helpers to reconcile the server's reply with both
''' the live items and the DeletedItems list.
''' </summary>
Public Class HQRefNutritionFactsCollection
        Inherits GalriVik.BindingListView(Of HQRefNutritionFacts)
    Private m_QueryHelper As New PosCommon.HQRefNutritionFactsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' An instance built this way has no DataManager, so loading or updating it throws
    ''' NullReferenceException.
    ''' </summary>
    Sub New()
        ' default constructor for databinding
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return NewHQRefNutritionFacts()
    End Function
    Public Function NewHQRefNutritionFacts() As HQRefNutritionFacts
        Return NewHQRefNutritionFacts(True)
    End Function
    Public Function NewHQRefNutritionFacts(ByVal LoadDefaults As Boolean) As HQRefNutritionFacts
        Dim o As New HQRefNutritionFacts
        o.ParentList = Me
        If LoadDefaults = True Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        MyBase.Add(o)
        Return o
    End Function
        ''' <summary>
        ''' Returns the same helper instance each time, and LoadDataUsingQuery reads its DataQuery
        ''' on every call, so changes made to it carry over to later loads.
        ''' </summary>
        Public ReadOnly Property Query() As PosCommon.HQRefNutritionFactsQueryHelper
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
        Dim s As PosBeServiceClient = m_DataManager.DataService
        ' If the call throws, the exception leaves the method after Close and the loop never runs.
        Dim dtos() As PosCommon.dtoHQRefNutritionFacts = Nothing
        Try
            dtos = s.GetHQRefNutritionFactss( _
      Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        For Each dto In dtos
            NewHQRefNutritionFacts(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As PosCommon.dtoHQRefNutritionFacts = Nothing
        Try
            dtos = s.GetHQRefNutritionFactsWithDetails( _
            System.Convert.ToInt32(Id), m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        ' Every returned DTO, however many the reply holds, becomes a separate item.
        For Each dto In dtos
            NewHQRefNutritionFacts(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoHQRefNutritionFacts)
        ' Unchanged, non-inserted items are left out, so with no edits only the deleted items are
        ' sent, and an empty array is sent when there are none.
        dtos.AddRange((From bo In Me Where bo.HasChanges Or bo.IsInserted Select bo.GetDto))
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim ldtos() As PosCommon.dtoHQRefNutritionFacts = Nothing
        Try
            ldtos = s.UpdateHQRefNutritionFactss(dtos.ToArray, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        MergeDtos(ldtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoHQRefNutritionFacts())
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As HQRefNutritionFacts
        Dim lo As HQRefNutritionFacts = Nothing
        Dim loc = (From s In Me Where s.DtoGUID = g Select s)
        If loc IsNot Nothing AndAlso loc.Count > 0 Then
            lo = loc(0)
        Else
            lo = Me.NewHQRefNutritionFacts(False)
        End If
        Return lo
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scanning from the end and stopping at the first hit removes exactly one entry: with
        ' three deleted items and the match at index 1, index 2 is checked, index 1 is removed,
        ' and index 0 is never looked at.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i) : Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As HQRefNutritionFactsCollection
        ' Items go in through Add rather than NewHQRefNutritionFacts, so this code does not set
        ' their ParentList or GUID.
        Dim retcol As New HQRefNutritionFactsCollection(m_DataManager)
        For Each dbo As HQRefNutritionFacts In Me
            retcol.Add(dbo.GetClone())
        Next
        Return retcol
    End Function
   End Class
