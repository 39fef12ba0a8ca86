Imports PosBeData

''' <summary>
''' Items set up from department and category defaults and from vendor catalog rows through the
''' PosBeService stand-in.
''' </summary>
Public Class ItemSetupTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' Shared fixture: departments and items saved by one test stay in the store for the other.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' A saved department with one category that makes its items taxable food-stamp items under tax 3.
    ''' </summary>
    Private Shared Function NewDeptWithDefaults(ByVal dm As DataManager, ByVal name As String) As Dept
        Dim depts As New DeptCollection(dm)
        Dim dept As Dept = depts.NewDept()
        dept.Name_TX = name
        ' The department's single category carries the defaults: taxable, food stamps and tax 3.
        Dim category As Category = dept.Categories.NewCategory()
        category.Name_TX = name & " items" : category.Tax_YN = "Y" : category.Food_Stamps_YN = "Y" : category.Default_Tax_ID1 = 3
        ' Saving the department also saves its category, so Category_ID is set when the department
        ' is returned.
        depts.Update()
        Return dept
    End Function

    Private Shared Function ItemsOf(ByVal dm As DataManager, ByVal categoryId As Decimal) As ItemCollection
        Dim items As New ItemCollection(dm)
        ' Filters by category and sorts by Name_TX so asserts can compare names in a fixed order.
        items.Query.SetWhere_Category_ID_Equals(categoryId)
        items.Query.DataQuery.OrderBy = "Name_TX"
        items.LoadDataUsingQuery()
        Return items
    End Function

    <Fact>
    Public Sub DeptDefaultsReachTheItemsOfItsCategories()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim dept As Dept = NewDeptWithDefaults(dm, "Grocery")
            Dim other As Dept = NewDeptWithDefaults(dm, "Hardware")
            Dim items As New ItemCollection(dm)
            For Each name As String In {"Beans", "Rice", "Nails"}
                Dim item As Item = items.NewItem()
                ' Items start as "N", so any "Y" after the call below must come from the defaults.
                item.Name_TX = name : item.Tax_YN = "N" : item.Food_Stamps_YN = "N"
                ' Nails goes under Hardware's category; Beans and Rice go under Grocery's.
                item.Category_ID = If(name = "Nails", other, dept).Categories(0).Category_ID
            Next
            items.Update()

            ' Called on Grocery only, so Hardware's items must stay as they were saved.
            dept.SetItemDefaultsForItemsInDeptCategories()
            Dim grocery As ItemCollection = ItemsOf(dm, dept.Categories(0).Category_ID.Value)
            Assert.Equal({"Beans", "Rice"}, grocery.Select(Function(i) i.Name_TX))
            ' Tax1_ID is compared as text, so it must read "3".
            Assert.All(grocery, Sub(i) Assert.Equal({"Y", "Y", "3"}, {i.Tax_YN, i.Food_Stamps_YN, CStr(i.Tax1_ID)}))
            ' Nails, under the other department, is still "N".
            Assert.Equal("N", ItemsOf(dm, other.Categories(0).Category_ID.Value)(0).Tax_YN)
        End Using
    End Sub

    <Fact>
    Public Sub SelectedCatalogRowsBecomeItemsWithTheirUpcs()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim dept As Dept = NewDeptWithDefaults(dm, "Dairy")
            Dim catalog As New V_VendorCatalogCollection(dm)
            For Each row As Object() In {New Object() {"Milk", "0001"}, New Object() {"Butter", "0002"}, New Object() {"Cream", "0003"}}
                Dim c As V_VendorCatalog = catalog.NewV_VendorCatalog()
                c.Name_TX = row(0) : c.UPC_TX = row(1) : c.Vendor_ID = 4 : c.Vendor_Num_TX = "V" & row(1) : c.Unit_Cost_NR = 1.5D : c.Price_NR = 2.99D : c.Activ_YN = "Y"
                ' Cream is left unselected, so it must not become an item.
                c.Selected = row(0) <> "Cream"
            Next
            catalog.Update()

            ' The department and category keys are passed as integers; only the selected rows are
            ' expected to become items under that category.
            catalog.AddSelectedItems("UPC", CInt(dept.Dept_ID), CInt(dept.Categories(0).Category_ID), 0, False, False, "", "Y")
            Dim items As ItemCollection = ItemsOf(dm, dept.Categories(0).Category_ID.Value)
            ' Sorted by name, so Butter comes before Milk; Cream is absent.
            Assert.Equal({"Butter", "Milk"}, items.Select(Function(i) i.Name_TX))
            ' Tax_YN "Y" comes from the category's defaults, since the catalog rows set none.
            Assert.All(items, Sub(i) Assert.Equal("Y", i.Tax_YN))
            Dim upcs As New UPCCollection(dm)
            upcs.Query.SetWhere_UPC_TX_Equals("0002")
            upcs.LoadDataUsingQuery()
            ' items(0) is Butter, and the UPC "0002" from its catalog row must point to its
            ' Item_ID.
            Assert.Equal(items(0).Item_ID, Assert.Single(upcs).Item_ID)
            ' A new count line of the item takes its catalog cost.
            Dim count As InventoryCountDtl = New InventoryCountCollection(dm).NewInventoryCount().InventoryCountDtls.NewInventoryCountDtl()
            count.Item_ID = items(1).Item_ID
            ' items(1) is Milk; with no receipts, its count line takes the catalog's 1.5.
            Assert.Equal(1.5D, count.Cost_NR)
        End Using
    End Sub

    <Fact>
    Public Sub AnUpperCasePluralWeightUnitIsAWeight()
        ' Upper case and plural are both expected to be accepted.
        Assert.True(UnitHelper.IsWeight("LBS"))
    End Sub
End Class
