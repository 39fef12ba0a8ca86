Imports System.Data.Common
Imports System.Data.SQLite
Imports System.Text.RegularExpressions
Imports GalriVik
Imports PosCommon

''' <summary>
''' DeptQueryHelper's SetWhere families turned into SQL by GalriVik's SqliteQueryGenerator, and
''' that helper and the search helpers run against real SQLite tables.
''' </summary>
Public Class QueryHelperTests
    Private Shared Function Command(ByVal h As BaseQueryHelper, ByVal selectStr As String) As DbCommand
        h.DataQuery.SelectStr = selectStr
        Return New SqliteQueryGenerator().GetCommand(h.DataQuery)
    End Function

    <Fact>
    Public Sub SetWhereFamiliesGiveTheirSqlAndParameters()
        Dim h As New DeptQueryHelper
        ' "007" turns into the decimal parameter 7 (see values below), so leading zeros do not
        ' count.
        h.SetWhere_Dept_ID_Equals("007")
        h.SetWhere_Name_TX_EqualsNoCase("Bakery")
        h.SetWhere_Name_TX_Contains("ak")
        h.SetWhere_Name_TX_StartsWith("Ba")
        h.SetWhere_Creat_BY_EndsWith("min")
        ' The second argument picks the match kind: "SW" gives starts-with here, "C" gives
        ' contains and "E" gives exact equality further down.
        h.SetWhere_Activ_YN("y", "SW")
        h.SetWhere_Name_TX_IN_List(New List(Of String) From {"A", "B"})
        h.SetWhere_Mod_BY_IsNull()
        h.SetWhere_Dept_ID_IsNotNull()
        h.SetWhere_Creat_DT_Range("2024-05-01", "2024-05-03")
        h.SetWhere_Sq_Ft_NR_GreaterThan("10")
        h.SetWhere_Mod_DT_LessThan(New Date(2024, 6, 1))
        ' Blank text adds no criterion, so the SQL below ends with the LessThan clause and has
        ' twelve parameters, not thirteen.
        h.SetWhere_Name_TX_Equals("   ")
        ' Criteria(1) is the EqualsNoCase filter, and ForceCase is what makes it come out as
        ' upper(...) = upper(...).
        Assert.True(h.DataQuery.Criteria(1).ForceCase)

        Dim cmd As DbCommand = Command(h, "Select * from Dept")
        Assert.Equal("Select * from Dept where Dept_ID = @P1 and upper(Name_TX) = upper(@P2) and upper(Name_TX) like '%' || upper(@P3) || '%' and " &
                     "upper(Name_TX) like upper(@P4) ||'%' and upper(Creat_BY) like '%' || upper(@P5) and upper(Activ_YN) like upper(@P6) ||'%' and " &
                     "Name_TX In (@P7, @P8) and Mod_BY is null and Dept_ID is not null and date(Creat_DT) between date(@P9) and date(@P10) and " &
                     "Sq_Ft_NR > @P11 and Mod_DT < @P12", Regex.Replace(cmd.CommandText, "\s+", " ").Trim())
        ' An IN list gives one parameter per element (@P7 and @P8), range dates become Date
        ' values, and the GreaterThan value stays the string "10".
        Dim values() As Object = {7D, "Bakery", "ak", "Ba", "min", "y", "A", "B", New Date(2024, 5, 1), New Date(2024, 5, 3), "10", New Date(2024, 6, 1)}
        Assert.Equal(values.Length, cmd.Parameters.Count)
        For i As Integer = 0 To values.Length - 1
            Assert.Equal("@P" & (i + 1).ToString, cmd.Parameters(i).ParameterName)
            Assert.Equal(values(i), cmd.Parameters(i).Value)
        Next
        Dim costs As New CostChangeQueryHelper
        costs.SetWhere_Order_YN("y", "C")
        Assert.Equal("Select * from CostChange where upper(Order_YN) like '%' || upper(@P1) || '%'",
                     Regex.Replace(Command(costs, "Select * from CostChange").CommandText, "\s+", " ").Trim())
        Dim menus As New SubMenuHeaderQueryHelper
        menus.SetWhere_Mod_BY("ann", "E")
        Dim orders As New MfgOrderDtlQueryHelper
        orders.SetWhere_Style_TX("V", "SW")
        Assert.Equal("Select * from M where Mod_BY = @P1", Regex.Replace(Command(menus, "Select * from M").CommandText, "\s+", " ").Trim())
        Assert.Equal("Select * from M where upper(Style_TX) like upper(@P1) ||'%'", Regex.Replace(Command(orders, "Select * from M").CommandText, "\s+", " ").Trim())

        Dim sql = Function(q As BaseQueryHelper) Regex.Replace(Command(q, "Select * from T").CommandText, "\s+", " ").Trim()
        Dim parts As New CostChange2QueryHelper
        ' The vendor ID and Activ_YN = 'Y' go into the subquery as literals, while each quoted
        ' part number becomes its own parameter with its doubled quote turned back into one
        ' ('O''Neil' becomes O'Neil).
        parts.SetWhere_Item_ID_IN_VendorPartNoInSearch(5, "'A1', 'O''Neil'")
        cmd = Command(parts, "Select * from T")
        Assert.Equal("Select * from T where Item_ID In (Select Item_ID from VendorPartNo Where VendorPartNo.Vendor_ID = 5 and Activ_YN = 'Y' and " &
                     "( VendorPartNo.VendorPartNo = @P1 or VendorPartNo.VendorPartNo = @P2))", Regex.Replace(cmd.CommandText, "\s+", " ").Trim())
        Assert.Equal(New Object() {"A1", "O'Neil"}, (From p As DbParameter In cmd.Parameters Select p.Value).ToArray())
        Dim dtl As New AccountingEntriesDtlQueryHelper
        ' An empty upper bound leaves only the >= half of the range.
        dtl.SetWhere_Amnt_NR_Between("50", "")
        Assert.Equal("Select * from T where Amnt_NR >= @P1", sql(dtl))
        Dim entries As New AccountingEntryQueryHelper
        entries.SetWhere_Accounting_Batch_ID_In(New Decimal() {3D})
        ' One dept ID gives two parameters, since it is compared against both the debit and the
        ' credit columns.
        entries.SetWhere_Debit_Or_Credit_Accounting_Dept_ID_Equals("5")
        entries.SetWhere_Accounting_Entry_ID_Equals("12")
        Assert.Equal("Select * from T where Accounting_Batch_ID In (@P1) and ( Debit_Accounting_Dept_ID = @P2 or Credit_Accounting_Dept_ID = @P3) and " &
                     "Accounting_Entry_ID = @P4", sql(entries))
        Dim unbatched As New AccountingEntryQueryHelper
        unbatched.SetWhere_BatchID_NotIN_ImportedBatch()
        unbatched.SetWhere_Accounting_Entry_ID_Equals("12")
        Assert.Equal("Select * from T where (Accounting_Batch_ID Not In (Select Accounting_Batch_ID from Accounting_Batch where Imported_YN = @P1) or " &
                     "Accounting_Batch_ID is null ) and Accounting_Entry_ID = @P2", sql(unbatched))
        Dim admin As New PosAdminSettingQueryHelper
        ' The submenu criteria use four parameters, so the next filter is numbered @P5.
        admin.SetWhere_SubmenuSettings()
        admin.SetWhere_Setting_ID_Equals("12")
        Assert.EndsWith(") and Setting_ID = @P5", sql(admin))
        Dim house As New V_HouseChargesAndPymtsReportQueryHelper
        house.SetWhere_Amnt_NR_Equals("0")
        Assert.Equal("Select * from T where Amnt_NR = @P1", sql(house))
        Dim price As New V_ItemPriceCheckQueryHelper
        ' A single store ID gives two Store_ID parameters plus an Activ_YN parameter.
        price.SetWhere_PriceStoreIdEquals("2")
        Assert.Equal("Select * from T where ( Store_ID = @P1 or Store_ID = @P2) and Activ_YN = @P3", sql(price))
        Dim pays As New V_PymtDtlQueryHelper
        pays.SetWherePaymentsIn("1", "2")
        Assert.Equal("Select * from T where ( HouseChargeSale_ID = @P1 or HouseChargeSale_ID = @P2) and TransmitToScale_YN = @P3", sql(pays))
        ' Criteria(1) is the second alternative in the OR group, and it holds the second payment
        ' ID.
        Assert.Equal("2", pays.DataQuery.Criteria(1).value)
        Dim batches As New V_StoreBatchHQQueryHelper
        ' With one status in the list this criterion uses three parameters, so Name_TX becomes
        ' @P4.
        batches.SetWhere_Ref_Batch_Status_CD_ErrorOrOpenOrRecentlySent(New List(Of String) From {"4"})
        batches.SetWhere_Name_TX_Equals("x")
        Assert.EndsWith(") and Name_TX = @P4", sql(batches))
    End Sub

    <Fact>
    Public Sub HelperFiltersRowsOfSqliteTable()
        ' An in-memory SQLite database lasts only while this connection stays open, so the setup
        ' and the query have to run inside the same Using block.
        Using conn As New SQLiteConnection("Data Source=:memory:")
            conn.Open()
            Using setup As New SQLiteCommand("create table Dept (Dept_ID integer, Name_TX text, Activ_YN text, Creat_DT datetime);" &
                "insert into Dept values (1, 'Bakery', 'Y', '2024-05-01 17:30:00'), (2, 'Bakeware', 'N', '2024-05-01 09:00:00'), " &
                "(3, 'Deli', 'Y', '2024-05-01 08:00:00'), (4, 'Baking aids', 'Y', '2024-05-02 10:00:00'), (5, 'Bakery 2', 'Y', null)", conn)
                setup.ExecuteNonQuery()
            End Using
            Dim h As New DeptQueryHelper
            ' StartsWith ignores case, so "bak" matches rows 1, 2, 4 and 5; Activ_YN = 'Y' removes
            ' row 2.
            h.SetWhere_Name_TX_StartsWith("bak")
            h.SetWhere_Activ_YN_Equals("Y")
            ' When the end date is empty, only rows on the start day match: row 1 at 17:30 stays
            ' because date() drops the time, row 4 on 05-02 drops out, and row 5 has a null date,
            ' so 1 is the only ID left.
            h.SetWhere_Creat_DT_Range("2024-05-01", "")
            h.DataQuery.OrderBy = "Dept_ID"
            Dim cmd As DbCommand = Command(h, "Select Dept_ID from Dept")
            cmd.Connection = conn
            Dim ids As New List(Of Long)
            Using dr As DbDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ids.Add(dr.GetInt64(0))
                End While
            End Using
            Assert.Equal(New Long() {1}, ids.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SearchTextIsCutAfterTrimmingAndBadInputAddsNoFilter()
        Dim quoted As New V_ItemQueryHelper
        ' The text is trimmed and then its surrounding quotes are removed, which turns a contains
        ' search into an exact match on "Red Apple".
        quoted.SetWhere_NameStyleDescription_Contains(" ""Red Apple"" ")
        Assert.Equal("Red Apple", quoted.DataQuery.Criteria(0).value)
        Assert.Equal(DataqueryOps._Equals, quoted.DataQuery.Criteria(0).op)
        Dim lone As New V_ItemQueryHelper
        ' A quote mark on its own is not treated as a quoted phrase and is kept as the literal
        ' value.
        lone.SetWhere_NameStyleDescription_Contains("""")
        Assert.Equal("""", lone.DataQuery.Criteria(0).value)
        Dim ending As New CostChangeQueryHelper
        ' After trimming, a leading % makes this an ends-with search on the rest of the text.
        ending.SetWhere_Style_Search(" %12")
        Assert.Equal("12", ending.DataQuery.Criteria(0).value)
        Assert.Equal(DataqueryOps.EndsWith, ending.DataQuery.Criteria(0).op)
        Dim changes As New V_Price_ChangeQueryHelper
        changes.SetWhere_Style_Search(" ""AB"" ")
        ' This call comes after the style search, so Criteria(0) still holds the "AB" value from
        ' that first call.
        changes.SetWhere_SKUorUPCorVendorPartNum_Contains("""")
        Assert.Equal("AB", changes.DataQuery.Criteria(0).value)
        Dim costs2 As New CostChange2QueryHelper
        ' Spaces are trimmed before the trailing % is looked at, so the value left is "12".
        costs2.SetWhere_Style_Search(" 12% ")
        Assert.Equal("12", costs2.DataQuery.Criteria(0).value)

        Dim cost As New V_CostQueryHelper
        ' A store ID that is not a number, and blank SKU/UPC text, both leave the query with no
        ' filter at all.
        cost.SetWhere_Store_ID_OR_ALL_STORES_Equals("abc")
        Dim adjust As New InventoryAdjustQueryHelper
        adjust.SetWhere_Inventory_Adjust_ID_IN_SKUorUPC(" ")
        Assert.Empty(cost.DataQuery.Criteria)
        Assert.Empty(adjust.DataQuery.Criteria)

        Dim transfers As New V_AccountingTransferQueryHelper
        ' An empty list turns into IN (NULL), which no row matches, instead of an empty IN () that
        ' would not parse.
        transfers.SetWhereAccounting_Batch_Id_IN_Transfers(New List(Of Integer))
        Assert.EndsWith("IN (NULL)", transfers.DataQuery.Criteria(0).NamedSubQuery)
    End Sub

    <Fact>
    Public Sub SearchHelpersSelectTheRowsAskedForOnSqlite()
        Using conn As New SQLiteConnection("Data Source=:memory:")
            conn.Open()
            Using setup As New SQLiteCommand("create table V_Inventory (Item_ID integer, Inventory numeric);" &
                "insert into V_Inventory values (1, 0), (2, 5);" &
                "create table V_Customer (Cust_ID integer, Home_Phone text, Cell_Phone text, Fax_Phone text);" &
                "insert into V_Customer values (1, '555.010.2030', null, null), (2, '(555) 999-0000', null, null);" &
                "create table V_ItemLastSold (Item_ID integer); insert into V_ItemLastSold values (1), (0), (1000);" &
                "create table V_AccountingBatchInvoice (Accounting_Link_ID text); insert into V_AccountingBatchInvoice values ('A1'), ('B2');" &
                "create table Vendor_Invoice (Vendor_Invoice_ID integer); insert into Vendor_Invoice values (7);" &
                "create table Vendor_Invoice_Dtl (Vendor_Invoice_ID integer, Inventory_Receive_Dtl_ID integer); insert into Vendor_Invoice_Dtl values (7, 70);" &
                "create table Inventory_Receive_Dtl (Inventory_Receive_Dtl_ID integer, Inventory_Receive_ID integer, Item_ID integer);" &
                "insert into Inventory_Receive_Dtl values (70, 3, 1); create table UPC (Item_ID integer, UPC_TX text)", conn)
                setup.ExecuteNonQuery()
            End Using
            Dim outOfStock As New V_InventoryQueryHelper
            outOfStock.SetWhere_Inventory_Equals("0")
            Assert.Equal(New Long() {1}, Ids(conn, outOfStock, "Select Item_ID from V_Inventory"))
            Dim phone As New V_CustomerQueryHelper
            ' Row 1 stores this exact dotted number, and row 2's different number is not returned.
            phone.SetWhere_Phone_TX_Contains("555.010.2030")
            Assert.Equal(New Long() {1}, Ids(conn, phone, "Select Cust_ID from V_Customer"))
            Dim sold As New V_ItemLastSoldQueryHelper
            ' The thousands separator is removed, so "1,000" matches item 1000 but not items 1 or
            ' 0.
            sold.SetWhere_Item_ID_IN_List2(New List(Of String) From {"1,000"})
            Assert.Equal(New Long() {1000}, Ids(conn, sold, "Select Item_ID from V_ItemLastSold"))
            Dim link As New V_AccountingBatchInvoiceQueryHelper
            link.SetWhere_Accounting_Link_ID("B2")
            Assert.Equal(New Long() {2}, Ids(conn, link, "Select rowid from V_AccountingBatchInvoice"))
            Dim received As New VendorInvoiceQueryHelper
            ' Receive ID 3 links to Inventory_Receive_Dtl 70, which links through
            ' Vendor_Invoice_Dtl to invoice 7.
            received.SetWhere_Vendor_Invoice_ID_IN_Recieve_ID(3)
            Assert.Equal(New Long() {7}, Ids(conn, received, "Select Vendor_Invoice_ID from Vendor_Invoice"))
        End Using
    End Sub

    ''' <summary>
    ''' Runs the helper's SQL on the given open connection and returns the first column of each row
    ''' as a Long, so that column must hold integers.
    ''' </summary>
    Private Shared Function Ids(ByVal conn As SQLiteConnection, ByVal h As BaseQueryHelper, ByVal selectStr As String) As Long()
        Dim cmd As DbCommand = Command(h, selectStr)
        cmd.Connection = conn
        Dim found As New List(Of Long)
        Using dr As DbDataReader = cmd.ExecuteReader()
            While dr.Read()
                found.Add(dr.GetInt64(0))
            End While
        End Using
        Return found.ToArray()
    End Function
End Class
