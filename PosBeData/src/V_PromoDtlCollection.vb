' Manages a bindable list of V_PromoDtl rows that can belong to a Promo, loading and saving them
' through a PosBeServiceClient only. Its DataManager comes either from the constructor or, when
' absent, from the parent Promo's ParentList. Every load and update goes through that property.
' Loads clear the list and build items from DTOs. Update sends new, changed and deleted items and
' merges the reply by DtoGUID. GetClone carries over both the DataManager field and the parent
' Promo.
Imports PosCommon

Public Class V_PromoDtlCollection
    Inherits GalriVik.BindingListView(Of PosBeData.V_PromoDtl)

    Private m_QueryHelper As V_PromoDtlQueryHelper = New V_PromoDtlQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set by the Promo constructor. It is the fallback route to a DataManager when none was passed
    ''' directly.
    ''' </summary>
    Private m_ParentPromo As PosBeData.Promo

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New(ByVal parentO As Promo)
        m_ParentPromo = parentO
    End Sub

    Public Sub New()
    End Sub

#Region "Properties"
    Public ReadOnly Property DataManager() As DataManager
        Get
            ' The fallback needs a parent Promo. A collection built with the parameterless
            ' constructor has neither source and fails here.
            If m_DataManager Is Nothing Then
                Return m_ParentPromo.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property
#End Region

    Protected Overrides Function AddNewCore() As Object
        Return NewV_PromoDtl()
    End Function

    Public Function NewV_PromoDtl() As PosBeData.V_PromoDtl
        Return NewV_PromoDtl(True)
    End Function

    Public Function NewV_PromoDtl(ByVal LoadDefaults As Boolean) As PosBeData.V_PromoDtl
        Dim o As New PosBeData.V_PromoDtl()
        ' Every new row gets this list as ParentList, whether or not defaults are loaded.
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        MyBase.Add(o)
        Return o
    End Function


    Public ReadOnly Property Query() As V_PromoDtlQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        Me.ClearItems()

        Dim DS As PosBeServiceClient = Me.DataManager.DataService

        ' Starts as Nothing because it is assigned only inside Try. If the call throws, Finally
        ' closes the client and the exception leaves before the loop runs.
        Dim dtoCol() As dtoV_PromoDtl = Nothing
        Try
            dtoCol = DS.GetV_PromoDtls(Me.Query.DataQuery, Me.DataManager.UserAuth)
        Finally
            DS.Close()
        End Try

        For Each dto As PosCommon.dtoV_PromoDtl In dtoCol
            NewV_PromoDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim DS As PosBeServiceClient = Me.DataManager.DataService

        Dim dtoCol() As dtoV_PromoDtl = Nothing
        Try
            dtoCol = DS.GetV_PromoDtlWithDetails(Id, Me.DataManager.UserAuth)
        Finally
            DS.Close()
        End Try

        For Each dto As PosCommon.dtoV_PromoDtl In dtoCol
            NewV_PromoDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()

        'Build a list of DTO objects for any objects in the collection that are
        'either New or Dirty i.e. have changed.
        Dim ChangedList As New List(Of dtoV_PromoDtl)
        ' Items with neither flag set are not sent.
        ChangedList.AddRange(From s As V_PromoDtl In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)

        'Add all deleted items to the DTO List
        ChangedList.AddRange(From dBo As V_PromoDtl In DeletedItems Select dBo.GetDto())

        Dim DS As PosBeServiceClient = Me.DataManager.DataService

        Dim dtoCol() As dtoV_PromoDtl = Nothing
        Try
            dtoCol = DS.UpdateV_PromoDtls(ChangedList.ToArray, Me.DataManager.UserAuth)
        Finally
            DS.Close()
        End Try

        'Merge the dtoList to the controls
        MergeDtos(dtoCol)
    End Sub


    ''' <summary>
    ''' Applies the reply by DtoGUID. Deleted results only clear DeletedItems, and others update or
    ''' append the matching row.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_PromoDtl())
        For Each dto As dtoV_PromoDtl In dtoList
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
    ''' Returns the first row whose DtoGUID equals g, or appends and returns a new row without
    ''' defaults when none does.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_PromoDtl
        Dim result As V_PromoDtl = Nothing
        Dim memberCol = From s As V_PromoDtl In Me Where s.DtoGUID = g Select s
        If (memberCol IsNot Nothing AndAlso memberCol.Count > 0) Then
            result = memberCol(0)
        Else
            result = Me.NewV_PromoDtl(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Stops after one removal, so a GUID appearing twice in DeletedItems loses only its last
        ' entry per call.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_PromoDtlCollection
        ' Copies the field, not the property, so a clone of a Promo-owned list still has no
        ' DataManager of its own. Setting m_ParentPromo keeps the fallback available to it.
        Dim newO As V_PromoDtlCollection = New V_PromoDtlCollection(Me.m_DataManager)
        newO.m_ParentPromo = m_ParentPromo
        For Each oBo As PosBeData.V_PromoDtl In Me
            newO.Add(oBo.GetClone())
        Next
        Return newO
    End Function
End Class
