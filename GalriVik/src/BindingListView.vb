' A BindingList that adds property search, sorting, change and validity checks across its items, a
' list of removed items, connections and a DataTable export. Sorting reorders the inner list in
' place with SortComparer and keeps a snapshot of the earlier order, which RemoveSortCore
' restores. RemoveItem records removed items in DeletedItems, and HasChanges counts those
' deletions as well as item changes. The String and Nullable overloads of Update, ForceUpdate and
' LoadDataWithDetails parse and forward to the Decimal overloads, which do nothing here unless
' overridden.
Imports System.ComponentModel

Public Class BindingListView(Of T)
    Inherits BindingList(Of T)
    Implements IHasChanges, IBizList

    Public Sub New()

    End Sub
    ''' <summary>
    ''' BindingList wraps the given list instead of copying it, so sorting and removals also change
    ''' the caller's list.
    ''' </summary>
    Public Sub New(ByVal list As List(Of T))
        MyBase.New(list)
    End Sub

#Region "Find"
    Protected Overrides ReadOnly Property SupportsSearchingCore() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Scans in order and returns the first index whose property value Equals key. For values 3,
    ''' Nothing and 5 with key 5 the result is 2. Nothing values are skipped, so searching for
    ''' Nothing returns -1. Equals is type-sensitive, so Integer 5 does not match Decimal 5D.
    ''' </summary>
    Protected Overrides Function FindCore(ByVal prop As PropertyDescriptor, ByVal key As Object) As Integer
        For i As Integer = 0 To Count - 1
            If prop.GetValue(Me.Item(i)) IsNot Nothing AndAlso prop.GetValue(Me.Item(i)).Equals(key) Then
                Return i
            End If
        Next
        Return -1
    End Function
#End Region

#Region "Sort"
    Private m_Sorted As Boolean = False
    Private m_SortDirection As ListSortDirection = ListSortDirection.Ascending
    Private m_SortProperty As PropertyDescriptor = Nothing
    ''' <summary>
    ''' The order the items had before the first sort since the last RemoveSortCore. When empty, no
    ''' snapshot has been taken.
    ''' </summary>
    Private m_OriginalCollection As New List(Of T)

    Protected Overrides ReadOnly Property SupportsSortingCore() As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides ReadOnly Property IsSortedCore() As Boolean
        Get
            Return m_Sorted
        End Get
    End Property

    Protected Overrides ReadOnly Property SortDirectionCore() As System.ComponentModel.ListSortDirection
        Get
            Return m_SortDirection
        End Get
    End Property

    Protected Overrides ReadOnly Property SortPropertyCore() As PropertyDescriptor
        Get
            Return m_SortProperty
        End Get
    End Property

    Protected Overrides Sub ApplySortCore(ByVal prop As PropertyDescriptor, ByVal direction As ListSortDirection)
        m_SortDirection = direction
        m_SortProperty = prop

        Dim comparer As New SortComparer(Of T)(prop, direction)
        ApplySortInternal(comparer)
    End Sub

    Private Sub ApplySortInternal(ByVal comparer As SortComparer(Of T))
        ' The snapshot is taken only when empty, so sorting again by another property still keeps
        ' the unsorted order, not the previous sort.
        If m_OriginalCollection.Count = 0 Then
            m_OriginalCollection.AddRange(Me)
        End If
        ' The cast holds because the inner storage is a List(Of T), either the default one or the
        ' list passed to the constructor.
        Dim Items As List(Of T) = DirectCast(Me.Items, List(Of T))
        If Items IsNot Nothing Then
            Items.Sort(comparer)
            m_Sorted = True
            ' A single Reset is raised because many positions change at once.
            OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        End If
    End Sub

    ''' <summary>
    ''' Puts the current items back in the snapshot order, items added since after them, and
    ''' empties the snapshot, so the next sort takes a fresh one.
    ''' </summary>
    Protected Overrides Sub RemoveSortCore()
        If m_Sorted Then
            Dim current As New List(Of T)(Me)
            ' Clear goes through ClearItems, not RemoveItem, so restoring the order adds nothing
            ' to DeletedItems.
            Me.Clear()
            For Each item As T In m_OriginalCollection
                ' Remove takes the first equal occurrence, so duplicates are matched one for one
                ' against the snapshot.
                If current.Remove(item) Then MyBase.Add(item)
            Next
            For Each item As T In current
                MyBase.Add(item)
            Next
            m_OriginalCollection.Clear()
            m_SortProperty = Nothing
            m_Sorted = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Pending deletions count as changes even when no remaining item changed. Every item must
    ''' implement IHasChanges for the cast in the loop.
    ''' </summary>
    Public Overridable ReadOnly Property HasChanges() As Boolean Implements IHasChanges.HasChanges
        Get
            If DeletedItems.Count > 0 Then
                Return True
            End If

            For Each Item As IHasChanges In Me
                If Item.HasChanges Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' An empty list is valid. The first invalid item ends the scan.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean Implements IHasChanges.IsValid
        Get
            For Each langSup As IHasChanges In Me
                If langSup.IsValid = False Then
                    Return False
                End If
            Next
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Filled by RemoveItem and never cleared in this class.
    ''' </summary>
    Private m_DelItems As New BindingList(Of T)
    Public ReadOnly Property DeletedItems() As BindingList(Of T)
        Get
            Return m_DelItems
        End Get
    End Property

    ''' <summary>
    ''' An IState item with IsInserted True, such as one never accepted, is dropped without a trace.
    ''' One with IsInserted False is flagged IsDeleted and recorded. Items that are not IState are
    ''' always recorded unless Nothing. Contains prevents the same item from being recorded twice.
    ''' </summary>
    Protected Overrides Sub RemoveItem(ByVal index As Integer)

        If TypeOf (Me(index)) Is IState Then
            Dim bizCheck As IState = Me(index)
            If bizCheck.IsInserted = False Then
                bizCheck.IsDeleted = True
                'Put all deletes here because it will be added on save to the delete list
                If m_DelItems.Contains(Me(index)) = False AndAlso Me(index) IsNot Nothing Then
                    m_DelItems.Add(Me(index))
                End If
            End If
        Else
            If m_DelItems.Contains(Me(index)) = False AndAlso Me(index) IsNot Nothing Then
                m_DelItems.Add(Me(index))
            End If
        End If

        MyBase.RemoveItem(index)
    End Sub

    Private m_IDbConn As IDBConn
    Public Property DBConn() As IDBConn
        Get
            Return m_IDbConn
        End Get
        Set(ByVal value As IDBConn)
            m_IDbConn = value
        End Set
    End Property

    Private m_LocalDbConn As IDBConn
    Public Property LocalDBConn() As IDBConn
        Get
            Return m_LocalDbConn
        End Get
        Set(ByVal value As IDBConn)
            m_LocalDbConn = value
        End Set
    End Property

    Public Overridable Sub Update() Implements IBizList.Update
    End Sub

    Public Overridable Sub Update(ByVal id As Decimal) Implements IBizList.Update

    End Sub

    ''' <summary>
    ''' An empty or non-numeric id is ignored. For example, "12" calls Update(12D).
    ''' </summary>
    Public Overridable Sub Update(ByVal id As String) Implements IBizList.Update
        If id <> String.Empty AndAlso DataUtils.IsNumber(id) Then
            Update(CDec(id))
        End If
    End Sub

    Public Overridable Sub Update(ByVal id As Decimal, ByVal mId As Decimal) Implements IBizList.Update

    End Sub

    Public Overridable Sub ForceUpdate() Implements IBizList.ForceUpdate

    End Sub

    Public Overridable Sub ForceUpdate(ByVal id As Decimal) Implements IBizList.ForceUpdate

    End Sub

    Public Overridable Sub ForceUpdate(ByVal id As String) Implements IBizList.ForceUpdate
        ' The id is forwarded only when DataUtils.IsNumber accepts it.
        If DataUtils.IsNumber(id) Then
            ForceUpdate(CDec(id))
        End If
    End Sub

    Public Overridable Sub ForceUpdate(ByVal id As Decimal, ByVal mId As Decimal) Implements IBizList.ForceUpdate

    End Sub

    Public Overridable Sub LoadDataWithDetails(ByVal id As Decimal) Implements IBizList.LoadDataWithDetails

    End Sub

    Public Overridable Sub LoadDataWithDetails(ByVal id As String) Implements IBizList.LoadDataWithDetails
        If id <> String.Empty AndAlso DataUtils.IsNumber(id) Then
            LoadDataWithDetails(CDec(id))
        End If
    End Sub

    ''' <summary>
    ''' A Nothing id does nothing.
    ''' </summary>
    Public Overridable Sub LoadDataWithDetails(ByVal id As Nullable(Of Decimal)) Implements IBizList.LoadDataWithDetails
        If id.HasValue Then
            LoadDataWithDetails(id.Value)
        End If
    End Sub

    Public Overridable Sub LoadDataWithDetails(ByVal strVal As String, ByVal id As Decimal) Implements IBizList.LoadDataWithDetails

    End Sub

    Public Overridable Sub SetLocalDBConn(ByVal conn As IDBConn) Implements IBizList.SetLocalDBConn
        LocalDBConn = conn
    End Sub

    Public Overridable Sub UpdateLocal() Implements IBizList.UpdateLocal
    End Sub

    Public Overridable Sub UpdateLocal(ByVal id As Decimal) Implements IBizList.UpdateLocal
    End Sub

    ''' <summary>
    ''' Unlike Update(String), this does not forward to the Decimal overload. An override must
    ''' handle the text itself.
    ''' </summary>
    Public Overridable Sub UpdateLocal(ByVal id As String) Implements IBizList.UpdateLocal
    End Sub

    Public Overridable Sub UpdateLocal(ByVal id As Decimal, ByVal mId As Decimal) Implements IBizList.UpdateLocal
    End Sub

    Public Overridable Sub ForceUpdateLocal() Implements IBizList.ForceUpdateLocal
    End Sub

    Public Overridable Sub ForceUpdateLocal(ByVal id As Decimal) Implements IBizList.ForceUpdateLocal
    End Sub

    Public Overridable Sub ForceUpdateLocal(ByVal id As String) Implements IBizList.ForceUpdateLocal
    End Sub

    Public Overridable Sub ForceUpdateLocal(ByVal id As Decimal, ByVal mId As Decimal) Implements IBizList.ForceUpdateLocal
    End Sub

    Public Overridable Sub LoadLocalDataWithDetails(ByVal id As Decimal) Implements IBizList.LoadLocalDataWithDetails
    End Sub

    Public Overridable Sub LoadLocalDataWithDetails(ByVal id As String) Implements IBizList.LoadLocalDataWithDetails
    End Sub

    Public Overridable Sub LoadLocalDataWithDetails(ByVal strVal As String, ByVal id As Decimal) Implements IBizList.LoadLocalDataWithDetails
    End Sub

    ''' <summary>
    ''' Builds one column per property of T, except the bookkeeping names listed and names starting
    ''' with "Original". Each item becomes one row, and Nothing values are stored as DBNull.
    ''' </summary>
    Public Overridable Function ToDataTable() As DataTable Implements IBizList.ToDataTable
        Dim dtTable As New DataTable

        Dim bindProps As PropertyDescriptorCollection = TypeDescriptor.GetProperties(GetType(T))
        ' Row values are taken by position from this set, so column i relies on the set listing
        ' its properties in the order they were added.
        Dim wantedProps As New HashSet(Of PropertyDescriptor)
        Dim ignoreProps() As String = New String() {"ParentList", "PkId", "HasChanges", "IsInserted", "Error", _
            "IsValid", "ChildCollections", "DBConn", _
            "LocalDBConn", "IsDeleted"}

        For Each prop As PropertyDescriptor In bindProps
            If ignoreProps.Contains(prop.Name) = False AndAlso prop.Name.StartsWith("Original") = False Then
                wantedProps.Add(prop)
                Dim proptype As Type = prop.PropertyType
                ' DataTable columns cannot be Nullable, so a Nullable(Of Decimal) property becomes
                ' a Decimal column.
                If proptype.IsGenericType AndAlso proptype.GetGenericTypeDefinition() Is GetType(Nullable(Of )) Then
                    proptype = Nullable.GetUnderlyingType(proptype)
                End If
                dtTable.Columns.Add(prop.Name, proptype)
            End If
        Next

        ' One array is reused for every item. Rows.Add copies its values into the new row.
        Dim row() As Object = New Object(dtTable.Columns.Count - 1) {}

        For Each item As T In Me
            For i As Integer = 0 To row.Length - 1
                Dim val As Object = wantedProps.ElementAtOrDefault(i).GetValue(item)
                row(i) = If(val, DBNull.Value)
            Next
            dtTable.Rows.Add(row)
        Next

        Return dtTable
    End Function
End Class
