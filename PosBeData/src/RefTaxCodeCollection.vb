' Keeps tax-code reference records in a bindable list and syncs them with the back-end through a
' PosBeServiceClient only, with no emitter path. Each load or save takes a client from the data
' manager and closes it in a Finally block. Loads clear the list and rebuild it with one member
' per DTO; Update sends pending changes and MergeDtos reconciles the reply by DtoGUID.
Imports Newtonsoft.Json
Imports GalriVik
Public Class RefTaxCodeCollection
    Inherits BindingListView(Of RefTaxCode)
    Private m_QueryHelper As New PosCommon.RefTaxCodeQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ' Constructor
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewRefTaxCode()
    End Function

    Public Function NewRefTaxCode() As RefTaxCode

        Return NewRefTaxCode(True)
    End Function

    Public Function NewRefTaxCode(ByVal LoadDefaults As Boolean) As RefTaxCode

        Dim p As New RefTaxCode
        p.ParentList = Me

        If LoadDefaults Then
            p.DtoGUID = Guid.NewGuid
            p.LoadDefaults()
        End If

        Me.Add(p)

        Return p
    End Function

    Public ReadOnly Property Query() As PosCommon.RefTaxCodeQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ''' <summary>
    ''' Type in the name of a field that the results will be orderd by. OPTIONAL
    ''' </summary>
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
        ' A new client is taken for each call and closed afterwards, so none is kept between
        ' loads.
        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoRefTaxCode
        Try
            dtoList = svc.GetRefTaxCodes(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        For Each i In dtoList
            Me.NewRefTaxCode(False).LoadDataFromDto(i)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoRefTaxCode
        Try
            ' CInt converts the Decimal Id, rounding half to even (3.5 becomes 4) and throwing
            ' OverflowException past the Integer range.
            dtoList = svc.GetRefTaxCodeWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        For Each i In dtoList
            Me.NewRefTaxCode(False).LoadDataFromDto(i)
        Next

    End Sub
    Public Overrides Sub Update()
        Dim upd As New List(Of PosCommon.dtoRefTaxCode)
        ' Or evaluates both flags on every row; the pending list holds changed or inserted rows
        ' followed by every deleted item.
        upd.AddRange(From s In Me Where s.HasChanges Or s.IsInserted _
                     Select s.GetDto)

        upd.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoRefTaxCode
        Try
            dtoList = svc.UpdateRefTaxCodes(upd.ToArray, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        ' Merging rather than reloading keeps the existing member objects, which are reloaded in
        ' place from their returned DTOs.
        Me.MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' Merge the collection to match the dtoList. Used when data is returned from a Save operation.
    ''' </summary>
    ''' <param name="dtoList"></param>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefTaxCode)
        For Each d In dtoList
            ' try to find the matching record in the collection
            With d
                ' A deleted DTO only removes its entry from DeletedItems; nothing is removed from
                ' the visible list here.
                If .IsDeleted Then
                    ' it this item has been marked for deletion then we should remove by the guid.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(d)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefTaxCode

        Dim result As RefTaxCode = Nothing
        ' rList is evaluated once by Count and again by rList(0), returning the first member in
        ' list order with the GUID.
        Dim rList = From s In Me Where s.DtoGUID = g Select s
        If rList IsNot Nothing AndAlso rList.Count > 0 Then
            result = rList(0)
        Else
            result = Me.NewRefTaxCode(False)
        End If
        Return result
    End Function
    ''' <summary>
    ''' Remove a deleted item from the deleted item collection by the DtoGuid
    ''' </summary>
    ''' <param name="g">The DtoGUID of the item to be removed</param>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                ' Removing during the backward walk does not shift indexes not yet visited, and
                ' Exit Sub ends after the first match.
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next

    End Sub
    Public Function GetClone() As RefTaxCodeCollection
        ' Each member is cloned through its own GetClone into a new list that shares this
        ' DataManager.
        Dim result As New RefTaxCodeCollection(m_DataManager)
        For Each i In Me
            result.Add(i.GetClone)
        Next
        Return result
    End Function
End Class
