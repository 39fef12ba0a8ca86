' Keeps a bindable list of RefUnit objects in step with a data service that exchanges dtoRefUnit
' records. The load methods clear the list and rebuild it from returned dtos. Update sends pending
' changes and merges the service's reply back by DtoGUID. FindOrAddUnitByName chains these steps
' into a lookup-or-insert by name. Each call prefers the DataManager's EmitterDataService and
' otherwise opens a DataService client and closes it in Finally.
Imports GalriVik
Imports PosCommon
Imports Emitter

Public Class RefUnitCollection
    Inherits BindingListView(Of RefUnit)

    Private m_QueryHelper As New RefUnitQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Nothing after the parameterless constructor; every service call reads it.
    ''' </summary>
    Private m_DataManager As DataManager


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
        Return NewRefUnit()
    End Function

    Public Function NewRefUnit() As RefUnit
        Return NewRefUnit(True)
    End Function

    ''' <summary>
    ''' Passing False skips the new GUID and the defaults because LoadDataFromDto fills those in,
    ''' while True is the path for rows a user creates.
    ''' </summary>
    Public Function NewRefUnit(ByVal LoadDefaults As Boolean) As RefUnit
        Dim n As New RefUnit
        n.ParentList = Me
        If LoadDefaults Then
            n.DtoGUID = Guid.NewGuid
            n.LoadDefaults()
        End If
        Me.Add(n)
        Return n
    End Function

    Public ReadOnly Property Query() As RefUnitQueryHelper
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
        Dim svc = m_DataManager.EmitterDataService
        Dim data() As dtoRefUnit
        If svc IsNot Nothing Then
            data = svc.GetRefUnits(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim c = m_DataManager.DataService
            Try
                data = c.GetRefUnits(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If
        For Each dso In data
            NewRefUnit(False).LoadDataFromDto(dso)
        Next
    End Sub

    ''' <summary>
    ''' Follows the same Emitter-or-client choice as LoadDataWithDetails, keyed by a Decimal Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim svc = m_DataManager.EmitterDataService
        Dim data() As dtoRefUnit
        If svc IsNot Nothing Then
            data = svc.GetRefUnitWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim c = m_DataManager.DataService
            Try
                data = c.GetRefUnitWithDetails(Id, m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If
        For Each dso In data
            NewRefUnit(False).LoadDataFromDto(dso)
        Next
    End Sub

    ''' <summary>
    ''' Builds one batch of changed or inserted items followed by the DeletedItems, then merges what
    ''' the service returns.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoRefUnit)
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())
        Dim svc = m_DataManager.EmitterDataService
        Dim resultDtoList() As dtoRefUnit
        If svc IsNot Nothing Then
            resultDtoList = svc.UpdateRefUnits(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim c = m_DataManager.DataService
            Try
                resultDtoList = c.UpdateRefUnits(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If
        MergeDtos(resultDtoList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoRefUnit)
        For Each ldto In dtoList
            With ldto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(ldto.DtoGUID).LoadDataFromDto(ldto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Gives the first item in list order with DtoGUID g, or appends a new item without defaults
    ''' when none matches.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefUnit
        Dim result As RefUnit = Nothing
        Dim matches = From s In Me Where s.DtoGUID = g Select s
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            result = matches(0)
        Else
            result = NewRefUnit(False)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Removes at most one entry, the last one holding g.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Nothing and the empty string both return Nothing, because VB's string comparison treats them
    ''' as equal. Otherwise the lookup replaces the current list contents: the query is cleared and
    ''' then filtered to the trimmed name with Activ_YN "Y". On a hit the first row is returned. On
    ''' a miss a new active unit is added and saved with Update, and the DataManager's unit list is
    ''' reloaded. MergeDtos matches by DtoGUID, so the returned object is the one that was saved.
    ''' </summary>
    Public Function FindOrAddUnitByName(ByVal Name_Tx As String) As RefUnit
        If Name_Tx <> String.Empty Then
            Query.Clear()
            Query.SetWhere_Unit_Name_TX_Equals(Name_Tx.Trim)
            Query.SetWhere_Activ_YN_Equals("Y")
            LoadDataUsingQuery()
            If Me.Count > 0 Then
                Return Me.Item(0)
            Else
                Dim env = NewRefUnit()
                env.Activ_YN = "Y"
                env.Unit_Name_TX = Name_Tx.Trim
                Update()
                m_DataManager.BoLov.ReloadRefUnits()
                Return env
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Items are cloned one at a time, and the copy gets its own new Query helper.
    ''' </summary>
    Public Function GetClone() As RefUnitCollection
        Dim l = New RefUnitCollection(m_DataManager)
        For Each srcBo In Me
            l.Add(srcBo.GetClone)
        Next
        Return l
    End Function

End Class
