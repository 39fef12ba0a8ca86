Imports System.ComponentModel
Imports GalriVik

Public Class BindingListViewTests
    ''' <summary>
    ''' A business object with one required field.
    ''' </summary>
    Public Class Item
        Inherits BaseBizDataObject

        Private m_Name As String

        ''' <summary>
        ''' Name is set between StartDataLoad and EndDataLoad, and only items built with fromDb True
        ''' then get AcceptChanges. The tests below count those as loaded rows and the others as
        ''' new.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal fromDb As Boolean)
            m_RequiredFields.Add("Name")
            StartDataLoad()
            Me.Name = name
            EndDataLoad()
            If fromDb Then AcceptChanges()
        End Sub

        Public Property Name() As String
            Get
                Return m_Name
            End Get
            Set(ByVal value As String)
                m_Name = value
                NotifyPropertyChanged("Name")
            End Set
        End Property

        Public Overrides ReadOnly Property PkId() As Object
            Get
                Return m_Name
            End Get
        End Property

        Public Overrides Sub BeginEdit()
        End Sub

        Public Overrides Sub CancelEdit()
        End Sub
    End Class

    Private Shared Function NewList() As BindingListView(Of Item)
        ' The order is c, a, b. "c" and "a" are loaded and "b" is new, so each test can tell the
        ' unsorted order and the two kinds of item apart.
        Return New BindingListView(Of Item)(New List(Of Item) From {New Item("c", True), New Item("a", True), New Item("b", False)})
    End Function

    <Fact>
    Public Sub SortsAndFinds()
        Dim list As IBindingList = NewList()
        Dim prop As PropertyDescriptor = TypeDescriptor.GetProperties(GetType(Item))("Name")
        ' Descending by Name gives c, b, a. Find therefore gives position 1 of the sorted view for
        ' "b", and -1 for a name not in the list.
        list.ApplySort(prop, ListSortDirection.Descending)
        Assert.Equal({"c", "b", "a"}, list.Cast(Of Item).Select(Function(i) i.Name))
        Assert.Equal(1, list.Find(prop, "b"))
        Assert.Equal(-1, list.Find(prop, "z"))
        list.RemoveSort()
        Assert.Equal({"c", "a", "b"}, list.Cast(Of Item).Select(Function(i) i.Name))
    End Sub

    <Fact>
    Public Sub SortsNullableIntegersWithNothingAsZero()
        Dim list As IBindingList = New BindingListView(Of Tuple(Of Integer?))(New List(Of Tuple(Of Integer?)) From {Tuple.Create(Of Integer?)(3), Tuple.Create(Of Integer?)(Nothing), Tuple.Create(Of Integer?)(-1)})
        ' Ascending order is expected to put Nothing between -1 and 3, where 0 would sort.
        list.ApplySort(TypeDescriptor.GetProperties(GetType(Tuple(Of Integer?)))("Item1"), ListSortDirection.Ascending)
        Assert.Equal(New Integer?() {-1, Nothing, 3}, list.Cast(Of Tuple(Of Integer?)).Select(Function(t) t.Item1))
    End Sub

    <Fact>
    Public Sub RemoveSortGivesTheCurrentItemsUnsorted()
        Dim list As BindingListView(Of Item) = NewList()
        DirectCast(list, IBindingList).ApplySort(TypeDescriptor.GetProperties(GetType(Item))("Name"), ListSortDirection.Ascending)
        ' Sorted ascending, the view is a, b, c, so position 0 removes "a". After RemoveSort the
        ' remaining items keep their first order, and "d" follows at the end.
        list.RemoveAt(0)
        list.Add(New Item("d", False))
        DirectCast(list, IBindingList).RemoveSort()
        Assert.Equal({"c", "b", "d"}, list.Select(Function(i) i.Name))
    End Sub

    <Fact>
    Public Sub RemovingQueuesOnlyLoadedItems()
        Dim list As BindingListView(Of Item) = NewList()
        Dim loaded As Item = list(0)
        ' Position 2 is "b", which was never accepted, so only the loaded "c" is expected in
        ' DeletedItems.
        list.RemoveAt(2)
        list.Remove(loaded)
        Assert.Equal({loaded}, list.DeletedItems)
        Assert.True(loaded.IsDeleted)
        Assert.True(list.HasChanges)
    End Sub

    <Fact>
    Public Sub EmptyRequiredFieldMakesListInvalid()
        Dim list As BindingListView(Of Item) = NewList()
        Assert.True(list.IsValid)
        ' Position 1 is "a". Clearing its required Name makes the list invalid, and the item's
        ' string indexer gives the error text.
        list(1).Name = ""
        Assert.False(list.IsValid)
        Assert.Equal("Value Is Required", list(1).Item("Name"))
    End Sub

    <Fact>
    Public Sub ToDataTableHasOneColumnPerDataProperty()
        ' PkId is not expected as a column, and the rows follow the list's unsorted order.
        Dim dt As DataTable = NewList().ToDataTable()
        Assert.Equal({"Name"}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal({"c", "a", "b"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))))
    End Sub
End Class
