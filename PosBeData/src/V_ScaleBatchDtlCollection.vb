' Keeps a bindable list of V_ScaleBatchDtl objects, loaded from and saved to a data service as
' DTOs, and can belong to a V_ScaleBatch. Every service call goes through the DataManager
' property, which falls back to the parent batch's list when no data manager was given, so detail
' lines reach the same service and UserAuth as their batch. Update sends changed, inserted and
' deleted lines in one call and merges the reply by DtoGUID.
Option Explicit On
Option Strict On

Imports GalriVik
Imports System.ComponentModel

Public Class V_ScaleBatchDtlCollection
    Inherits BindingListView(Of V_ScaleBatchDtl)


    Private m_QueryHelper As PosCommon.V_ScaleBatchDtlQueryHelper
    Private m_OrderByField As String
    Private m_DataManager As PosBeData.DataManager
    ''' <summary>
    ''' Batch that owns these lines; only the parent constructor sets it, and DataManager reads it
    ''' when m_DataManager is Nothing.
    ''' </summary>
    Private m_ParentV_ScaleBatch As V_ScaleBatch

    Public Sub New(dm As PosBeData.DataManager)
        MyBase.New()
        Me.m_QueryHelper = New PosCommon.V_ScaleBatchDtlQueryHelper
        Me.m_OrderByField = "PLU_TX"
        Me.m_DataManager = dm
    End Sub


    ''' <summary>
    ''' Links the list to its batch instead of a data manager, so the DataManager property takes it
    ''' from the batch's list.
    ''' </summary>
    Public Sub New(parentO As PosBeData.V_ScaleBatch)
        MyBase.New()
        Me.m_QueryHelper = New PosCommon.V_ScaleBatchDtlQueryHelper
        Me.m_OrderByField = "PLU_TX"
        Me.m_ParentV_ScaleBatch = parentO
    End Sub


    ''' <summary>
    ''' Sets neither a data manager nor a parent, so reading DataManager dereferences a Nothing
    ''' parent; use one of the other constructors for any list that loads or saves.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.m_QueryHelper = New PosCommon.V_ScaleBatchDtlQueryHelper
        Me.m_OrderByField = "PLU_TX"
    End Sub


    ''' <summary>
    ''' Resolves the data manager on each read: its own if set, otherwise the parent batch's
    ''' ParentList.DataManager. That chain needs the batch to be in a list with a data manager when
    ''' a load or Update runs, not just when this list was built.
    ''' </summary>
    Public ReadOnly Property DataManager As PosBeData.DataManager
        Get
            If Me.m_DataManager Is Nothing Then
                Return Me.m_ParentV_ScaleBatch.ParentList.DataManager
            Else
                Return Me.m_DataManager
            End If
        End Get
    End Property


#Region " Standard CRUDL Methods "


    Protected Overrides Function AddNewCore() As Object
        Return NewV_ScaleBatchDtl()
    End Function


    Public Function NewV_ScaleBatchDtl() As V_ScaleBatchDtl
        Return NewV_ScaleBatchDtl(True)
    End Function


    Public Function NewV_ScaleBatchDtl(ByVal LoadDefaults As Boolean) As V_ScaleBatchDtl
        Dim newV_ScaleBatchDtlItem As New V_ScaleBatchDtl
        newV_ScaleBatchDtlItem.ParentList = Me

        If LoadDefaults Then
            newV_ScaleBatchDtlItem.DtoGUID = Guid.NewGuid
            newV_ScaleBatchDtlItem.LoadDefaults()
        End If

        Me.Add(newV_ScaleBatchDtlItem)
        Return newV_ScaleBatchDtlItem
    End Function


    Public ReadOnly Property Query As PosCommon.V_ScaleBatchDtlQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property


    Public Property OrderbyField As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(value As String)
            Me.m_OrderByField = value
        End Set
    End Property


    ''' <summary>
    ''' Uses the DataManager property, not the field, so lists built from a batch work too; the list
    ''' is cleared first and the client closed in Finally.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim ds = Me.DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_ScaleBatchDtl()
        If ds IsNot Nothing Then
            dtoList = ds.GetV_ScaleBatchDtls(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim c = Me.DataManager.DataService
            Try
                dtoList = c.GetV_ScaleBatchDtls(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        For Each dto In dtoList
            Dim BUSOBJ = Me.NewV_ScaleBatchDtl(False)
            BUSOBJ.LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Id is converted with CInt only for the fallback client, so fractions are rounded to even and
    ''' values outside the Integer range throw.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim ds = Me.DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_ScaleBatchDtl()
        If ds IsNot Nothing Then
            dtoList = ds.GetV_ScaleBatchDtlWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            Dim c = Me.DataManager.DataService
            Try
                dtoList = c.GetV_ScaleBatchDtlWithDetails(CInt(Id), Me.DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        For Each dto In dtoList
            Dim BUSOBJ = Me.NewV_ScaleBatchDtl(False)
            BUSOBJ.LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Only members with HasChanges or IsInserted plus DeletedItems are sent; the reply, not the
    ''' local state, decides the result via MergeDtos.
    ''' </summary>
    Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_ScaleBatchDtl)

        dtoList.AddRange((From s As V_ScaleBatchDtl In Me Where s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim ds = Me.DataManager.EmitterDataService
        Dim returnedDtoCollection As PosCommon.dtoV_ScaleBatchDtl()

        If ds IsNot Nothing Then
            returnedDtoCollection = ds.UpdateV_ScaleBatchDtls(dtoList.ToArray, Me.DataManager.UserAuth).ToArray()
        Else
            Dim c = Me.DataManager.DataService
            Try
                returnedDtoCollection = c.UpdateV_ScaleBatchDtls(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        Me.MergeDtos(returnedDtoCollection)
    End Sub


    ''' <summary>
    ''' Deleted DTOs clear the matching DeletedItems entry; others refresh or append a member, so
    ''' the list reflects what the service returned.
    ''' </summary>
    Public Sub MergeDtos(dtoList As PosCommon.dtoV_ScaleBatchDtl())

        For Each d As PosCommon.dtoV_ScaleBatchDtl In dtoList
            With d
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim busObj = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    busObj.LoadDataFromDto(d)
                End If
            End With
        Next

    End Sub


    ''' <summary>
    ''' The first member with the GUID wins; if none is found, a member is appended without
    ''' defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_ScaleBatchDtl
        Dim match As V_ScaleBatchDtl = Nothing
        Dim matchResult = (From s In Me Where s.DtoGUID = g Select s)

        If matchResult IsNot Nothing AndAlso matchResult.Count > 0 Then
            match = matchResult(0)
        Else
            match = Me.NewV_ScaleBatchDtl(False)
        End If

        Return match
    End Function


    ''' <summary>
    ''' A backward scan ending at the first hit removes at most one entry.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim item As V_ScaleBatchDtl = Me.DeletedItems(i)
            If item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub


    ''' <summary>
    ''' The clone is given m_DataManager but no parent batch; its members are GetClone copies and
    ''' DeletedItems are not copied.
    ''' </summary>
    Public Function GetClone() As V_ScaleBatchDtlCollection
        Dim newV_ScaleBatchDtlCollection As New V_ScaleBatchDtlCollection(Me.m_DataManager)

        For Each item As V_ScaleBatchDtl In Me
            newV_ScaleBatchDtlCollection.Add(item.GetClone)
        Next

        Return newV_ScaleBatchDtlCollection
    End Function

#End Region


End Class
