Imports PosBeData

''' <summary>
''' DeptCollection and its categories loading and saving through the PosBeService stand-in.
''' </summary>
Public Class DeptCollectionTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' Shared fixture: departments saved here stay stored for the other tests in this class, which
    ''' is why UntrimmedNameAddsOneDept uses a store of its own.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' Loads every stored department, ordered by Name_TX through the query's OrderBy, and returns
    ''' only the names, so asserts can compare whole lists in a fixed order.
    ''' </summary>
    Private Shared Function StoredNames(ByVal dm As DataManager) As String()
        Dim all As New DeptCollection(dm)
        all.Query.DataQuery.OrderBy = "Name_TX"
        all.LoadDataUsingQuery()
        Return all.Select(Function(d) d.Name_TX).ToArray()
    End Function

    <Fact>
    Public Sub DeptsAndCategoriesMakeTheRoundTrip()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            ' Found or added by name: the first call saves it, the second (untrimmed) finds it.
            Dim produce As Dept = New DeptCollection(dm).FindOrAddDeptByName("Produce")
            ' A key above zero shows that FindOrAddDeptByName saved the new department and did not
            ' just create it.
            Assert.True(produce.Dept_ID > 0)
            Assert.Equal({"Produce"}, StoredNames(dm))
            ' The padded " Produce " must return the same key, and the stored names must stay the
            ' same, so the lookup is expected to compare trimmed names and not add a second row.
            Assert.Equal(produce.Dept_ID, New DeptCollection(dm).FindOrAddDeptByName(" Produce ").Dept_ID)
            Assert.Equal({"Produce"}, StoredNames(dm))

            ' New departments get their keys on Update, their categories too.
            Dim depts As New DeptCollection(dm)
            Dim bakery As Dept = depts.NewDept()
            bakery.Name_TX = "Bakery"
            bakery.Categories.NewCategory().Name_TX = "Bread"
            bakery.Categories.NewCategory().Name_TX = "Cakes"
            Dim deli As Dept = depts.NewDept()
            deli.Name_TX = "Deli"
            depts.Update()
            ' Keys are expected to rise in the order the departments were saved: Produce, then
            ' Bakery, then Deli.
            Assert.True(bakery.Dept_ID > produce.Dept_ID AndAlso deli.Dept_ID > bakery.Dept_ID)
            ' Categories added under Bakery before it had a key must be saved in the same Update
            ' and get keys of their own.
            Assert.All(bakery.Categories, Sub(c) Assert.True(c.Category_ID > 0))

            ' A change and a delete in one Update.
            bakery.Sq_Ft_NR = 120D
            ' Remove parks Deli in DeletedItems; the following Update is expected to send the
            ' delete along with Bakery's change and then empty that list.
            depts.Remove(deli)
            Assert.Single(depts.DeletedItems)
            depts.Update()
            Assert.Empty(depts.DeletedItems)

            Dim found As New DeptCollection(dm)
            found.Query.SetWhere_Activ_YN_Equals("Y")
            ' The key is passed as text; with Deli deleted, Bakery is expected to be the only
            ' active department above Produce.
            found.Query.SetWhere_Dept_ID_GreaterThan(produce.Dept_ID.ToString())
            found.LoadDataUsingQuery()
            Dim stored As Dept = Assert.Single(found)
            Assert.Equal("Bakery", stored.Name_TX)
            Assert.Equal(120D, stored.Sq_Ft_NR)

            ' LoadDataWithDetails reloads this same collection with just Bakery and its
            ' categories; the names are sorted first so the check does not depend on the order
            ' they come back in.
            found.LoadDataWithDetails(bakery.Dept_ID.Value)
            Assert.Equal({"Bread", "Cakes"}, found(0).Categories.Select(Function(c) c.Name_TX).OrderBy(Function(n) n))
        End Using
    End Sub

    <Fact>
    Public Sub BlankNameFindsNothingWithoutACall()
        ' Nothing listens at this address: a call would throw.
        Using dm As New DataManager(New PosCommon.UserAuth(), False, PosBeStandIn.FreeAddress())
            Dim depts As New DeptCollection(dm)
            ' An empty name and a Nothing name both return Nothing instead of adding a department.
            Assert.Null(depts.FindOrAddDeptByName(""))
            Assert.Null(depts.FindOrAddDeptByName(Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub CategoryFoundOrAddedThroughItsDept()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim produce As Dept = New DeptCollection(dm).FindOrAddDeptByName("Produce")
            ' The department's own list finds or adds; an untrimmed name is added once.
            Dim fruit As Category = produce.Categories.FindOrAddCategoryByName(CInt(produce.Dept_ID), " Fruit ")
            Assert.True(fruit.Category_ID > 0)
            ' The same padded name again must return the key from the first call.
            Assert.Equal(fruit.Category_ID, produce.Categories.FindOrAddCategoryByName(CInt(produce.Dept_ID), " Fruit ").Category_ID)
            Dim stored As New CategoryCollection(dm)
            stored.Query.SetWhere_Dept_ID_Equals(produce.Dept_ID.ToString())
            stored.LoadDataUsingQuery()
            ' Only one category, with its trimmed name "Fruit", is expected to be stored under
            ' Produce.
            Assert.Equal({"Fruit"}, stored.Select(Function(c) c.Name_TX))
        End Using
    End Sub

    <Fact>
    Public Sub UntrimmedNameAddsOneDept()
        ' A stand-in of its own: the other cases read every stored department.
        Using standIn As New PosBeStandIn(), dm As DataManager = standIn.NewDataManager()
            dm.LoadNewObjects()
            Dim added As Dept = New DeptCollection(dm).FindOrAddDeptByName(" Seafood ")
            Assert.Equal(added.Dept_ID, New DeptCollection(dm).FindOrAddDeptByName(" Seafood ").Dept_ID)
            Assert.Equal({"Seafood"}, StoredNames(dm))
        End Using
    End Sub
End Class
