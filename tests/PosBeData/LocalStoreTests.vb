''' <summary>
''' A device for one test: the PosBeService stand-in on a free port of 127.0.0.1 (its SQLite file at
''' hand), a local store made from SLManager.sql, and a DataManager whose LocalDatabasePath names it.
''' </summary>
Friend Class LocalDevice
    Implements IDisposable

    ''' <summary>
    ''' Each device gets its own server database under a new Guid name in the temp folder, so tests
    ''' never share rows; Dispose deletes the file.
    ''' </summary>
    Public ReadOnly ServerFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".s3db")
    ''' <summary>
    ''' The device's local store: built from SLManager.sql in the constructor and deleted in
    ''' Dispose, like ServerFile.
    ''' </summary>
    Public ReadOnly StoreFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".s3db")
    Public ReadOnly Dm As PosBeData.DataManager
    Private ReadOnly m_Host As ServiceModel.ServiceHost

    Public Sub New()
        Dim address As String = PosBeStandIn.FreeAddress()
        m_Host = PosBeServiceHost.PosBeServer.Start(address, ServerFile)
        ' SLManager.sql has to sit in the test output folder, since it is read from the AppDomain
        ' base directory.
        Dim script As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SLManager.sql"))
        ' Opening the connection creates StoreFile. The whole script then runs as one command, and
        ' Using closes the connection before the DataManager reads the file.
        Using conn As New System.Data.SQLite.SQLiteConnection("Data Source=" & StoreFile)
            conn.Open()
            Call New System.Data.SQLite.SQLiteCommand(script, conn).ExecuteNonQuery()
        End Using
        Dm = New PosBeData.DataManager(New PosCommon.UserAuth With {.UserId = 1, .IPAddress = "127.0.0.1"}, False, address)
        Dm.UserInfo = New PosBeData.UserInfo With {.UserId = 1}
        ' Set after construction, so the DataManager works on this test's store and not on a path
        ' from its settings.
        Dm.LocalSettings.LocalDatabasePath = StoreFile
    End Sub

    ''' <summary>
    ''' Each call hands out a new connection from Dm. The Local* lists in the tests are built on it.
    ''' </summary>
    Public Function Conn() As GalriVik.IDBConn
        Return Dm.GetNewSqliteConn()
    End Function

    ''' <summary>
    ''' On the server: Apple and Pear with a price and a UPC each, a vendor, an open PO with two lines
    ''' and a completed one with one line, and an open inventory count with one line.
    ''' </summary>
    Public Function SeedServer() As PosBeData.TabletItemCollection
        ' Items are saved before anything that refers to them, because Item_ID is read from the
        ' saved items when prices, UPCs and lines are made.
        Dim items As New PosBeData.TabletItemCollection(Dm)
        For Each name As String In {"Apple", "Pear"}
            With items.NewTabletItem()
                .Name_TX = name : .Activ_YN = "Y"
            End With
        Next
        items.Update()
        Dim prices As New PosBeData.TabletPriceCollection(Dm)
        Dim upcs As New PosBeData.TabletUPCCollection(Dm)
        ' i = 0 is Apple and i = 1 is Pear. Their prices are 1.25 × 1 = 1.25 and 1.25 × 2 = 2.50.
        ' Their UPCs are "00011110" & i, giving "000111100" and "000111101".
        For i As Integer = 0 To 1
            With prices.NewTabletPrice()
                .Item_ID = items(i).Item_ID : .Amnt_NR = 1.25D * (i + 1) : .Ref_Price_CD = "REG" : .Activ_YN = "Y"
            End With
            With upcs.NewTabletUPC()
                .Item_ID = items(i).Item_ID : .UPC_TX = "00011110" & i : .Activ_YN = "Y"
            End With
        Next
        prices.Update()
        upcs.Update()
        ' The vendor is saved before the POs, so vendors(0).Vendor_ID holds a server id.
        Dim vendors As New PosBeData.TabletVendorsCollection(Dm)
        With vendors.NewTabletVendors()
            .Vendor_Name_TX = "Orchard Farms" : .Activ_YN = "Y"
        End With
        vendors.Update()
        Dim pos As New PosBeData.TabletPurchaseOrderCollection(Dm)
        ' PO_No_TX is given the status text, so a test can tell which PO reached the store by its
        ' number.
        For Each status As String In {"OPEN", "COMPLETED"}
            With pos.NewTabletPurchaseOrder()
                .PO_No_TX = status : .Ref_PO_Sts_CD = status : .Vendor_ID = vendors(0).Vendor_ID : .Activ_YN = "Y"
            End With
        Next
        pos.Update()
        Dim lines As New PosBeData.TabletPurchaseOrderDtlCollection(Dm)
        ' Each pair is {PO index, item index}. The OPEN PO gets Apple and Pear, and the COMPLETED
        ' PO gets Apple, each with quantity 10.
        For Each line As Integer() In {({0, 0}), ({0, 1}), ({1, 0})}
            With lines.NewTabletPurchaseOrderDtl()
                .PO_ID = pos(line(0)).PO_ID : .Item_ID = items(line(1)).Item_ID : .Qty_NR = 10 : .Activ_YN = "Y"
            End With
        Next
        lines.Update()
        Dim counts As New PosBeData.TabletInventoryCountCollection(Dm)
        With counts.NewTabletInventoryCount()
            .Name_TX = "Spring count" : .Ref_Count_Sts_CD = "OPEN" : .Activ_YN = "Y"
        End With
        counts.Update()
        ' One line on the count, Apple with quantity 7, linked by the count's saved
        ' Inventory_Count_ID.
        Dim countLines As New PosBeData.TabletInventoryCountDtlCollection(Dm)
        With countLines.NewTabletInventoryCountDtl()
            .Inventory_Count_ID = counts(0).Inventory_Count_ID : .Item_ID = items(0).Item_ID : .Qty_NR = 7 : .Activ_YN = "Y"
        End With
        countLines.Update()
        ' The items are returned so a test can change them on the server afterwards, as
        ' UpdateReadsOnlyWhatChangedAfterTheStoredSyncTime does.
        Return items
    End Function

    ''' <summary>
    ''' The DataManager goes first, then the host. ClearAllPools drops pooled SQLite connections so
    ''' they no longer hold either file when it is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dm.Dispose()
        m_Host.Close()
        System.Data.SQLite.SQLiteConnection.ClearAllPools()
        IO.File.Delete(ServerFile)
        IO.File.Delete(StoreFile)
    End Sub
End Class

''' <summary>
''' The device's local store: made from SLManager.sql, filled and kept up to date by DataUpdater from
''' the PosBeService stand-in, read through the Local* lists, and sending local counts and POs up.
''' </summary>
Public Class LocalStoreTests

    ''' <summary>
    ''' The item is loaded on a fresh connection, filtered by Item_ID as text. Assert.Single fails
    ''' unless the store holds exactly one row for that id.
    ''' </summary>
    Private Shared Function LocalItemOf(ByVal device As LocalDevice, ByVal id As Decimal?) As PosBeData.LocalItem
        Dim items As New PosBeData.LocalItemCollection(device.Conn())
        items.Query.SetWhere_Item_ID_Equals(id.ToString())
        items.LoadDataUsingQuery()
        Return Assert.Single(items)
    End Function

    <Fact>
    Public Sub InitialLoadFillsTheStoreFromTheServer()
        Using device As New LocalDevice()
            device.SeedServer()
            Dim du As New PosBeData.DataUpdater(device.Dm)
            ' Each table is loaded by its own call. Header loads run before the count lines, so
            ' there is a local count for the line to hang on.
            du.InitialLoadItem() : du.InitialLoadPrice() : du.InitialLoadUPC() : du.InitialLoadVendors()
            du.InitialLoadPOHeader() : du.InitialLoadInventoryCount() : du.InitialLoadInventoryCountDtl()

            Dim items As New PosBeData.LocalItemCollection(device.Conn())
            items.LoadData()
            ' Names and prices are sorted before comparing, so the checks do not depend on the
            ' order the store returns rows in.
            Assert.Equal({"Apple", "Pear"}, items.Select(Function(i) i.Name_TX).OrderBy(Function(n) n))
            Dim prices As New PosBeData.LocalPriceCollection(device.Conn())
            prices.LoadData()
            Assert.Equal({1.25D, 2.5D}, prices.Select(Function(p) CDec(p.Amnt_NR)).OrderBy(Function(a) a))
            Dim upcs As New PosBeData.LocalUPCCollection(device.Conn())
            upcs.LoadData()
            Assert.Equal(2, upcs.Count)
            Dim vendors As New PosBeData.LocalVendorsCollection(device.Conn())
            vendors.LoadData()
            Assert.Equal("Orchard Farms", Assert.Single(vendors).Vendor_Name_TX)

            Dim pos As New PosBeData.LocalPOHeaderCollection(device.Conn())
            pos.LoadData()
            ' Of the two seeded POs, only the OPEN one reaches the store; the COMPLETED one is
            ' left on the server.
            Assert.Equal("OPEN", Assert.Single(pos).PO_No_TX)

            Dim counts As New PosBeData.LocalInventoryCountCollection(device.Conn())
            counts.LoadData()
            Dim count As PosBeData.LocalInventoryCount = Assert.Single(counts)
            Dim countLines As New PosBeData.LocalInventoryCountDtlCollection(device.Conn())
            countLines.LoadData()
            ' The count line carries the local key of its count, not only the server's, so the two
            ' are linked inside the store.
            Assert.Equal(count.Local_Inventory_Count_ID, Assert.Single(countLines).Local_Inventory_Count_ID)
        End Using
    End Sub

    <Fact>
    Public Sub InitialLoadTakesTheLinesOfOpenPOsJoinedToTheirHeader()
        Using device As New LocalDevice()
            device.SeedServer()
            Dim du As New PosBeData.DataUpdater(device.Dm)
            ' Headers are loaded before lines, so each line can be tied to its local header.
            du.InitialLoadPOHeader() : du.InitialLoadPODtl()

            Dim pos As New PosBeData.LocalPOHeaderCollection(device.Conn())
            pos.LoadData()
            Dim poLines As New PosBeData.LocalPODtlCollection(device.Conn())
            poLines.LoadData()
            ' Two of the three seeded lines belong to the OPEN PO. The third, on the COMPLETED PO,
            ' must stay out, and both kept lines must point at the single local header.
            Assert.Equal(2, poLines.Count)
            Assert.All(poLines, Sub(l) Assert.Equal(Assert.Single(pos).Local_PO_ID, l.Local_PO_ID))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateReadsOnlyWhatChangedAfterTheStoredSyncTime()
        Using device As New LocalDevice()
            Dim items As PosBeData.TabletItemCollection = device.SeedServer()
            Dim du As New PosBeData.DataUpdater(device.Dm)
            du.InitialLoadItem()

            ' On the server Apple is renamed now, while Pear was last changed yesterday.
            items(0).Name_TX = "Green Apple"
            items.Update()
            ' The server's SQLite file is opened directly, outside the service, so Mod_DT can be
            ' set to a time the service would not set itself.
            Using conn As New System.Data.SQLite.SQLiteConnection("Data Source=" & device.ServerFile)
                conn.Open()
                Dim age As New System.Data.SQLite.SQLiteCommand("update dtoTabletItem set Mod_DT = @d where Item_ID = @id", conn)
                age.Parameters.AddWithValue("@d", Now.AddDays(-1))
                ' Item_ID is nullable; .Value passes the plain number as the parameter.
                age.Parameters.AddWithValue("@id", items(1).Item_ID.Value)
                age.ExecuteNonQuery()
            End Using
            ' The device has its own name for Pear, which only a new server change replaces.
            Dim pear As PosBeData.LocalItem = LocalItemOf(device, items(1).Item_ID)
            pear.Name_TX = "Pear (shelf tag)"
            ' The local change is saved through the list the row came from.
            pear.ParentList.Update()

            ' Only Apple was changed after InitialLoadItem. Apple's new name comes down, and
            ' Pear's row is skipped, so its local name survives.
            du.UpdateItem()
            Assert.Equal("Green Apple", LocalItemOf(device, items(0).Item_ID).Name_TX)
            Assert.Equal("Pear (shelf tag)", LocalItemOf(device, items(1).Item_ID).Name_TX)
        End Using
    End Sub

    <Fact>
    Public Sub UPCFindsItsItemAndPriceInTheStore()
        Using device As New LocalDevice()
            device.SeedServer()
            Dim du As New PosBeData.DataUpdater(device.Dm)
            du.InitialLoadItem() : du.InitialLoadPrice() : du.InitialLoadUPC()

            Dim upcs As New PosBeData.LocalUPCCollection(device.Conn())
            ' "000111101" is Pear's UPC, from i = 1 in SeedServer. Its price is 1.25 × 2 = 2.50.
            upcs.Query.SetWhere_UPC_TX_Equals("000111101")
            upcs.LoadDataUsingQuery()
            Dim upc As PosBeData.LocalUPC = Assert.Single(upcs)
            Assert.Equal("Pear", LocalItemOf(device, upc.Item_ID).Name_TX)
            Dim prices As New PosBeData.LocalPriceCollection(device.Conn())
            prices.Query.SetWhere_Item_ID_Equals(upc.Item_ID.ToString())
            prices.LoadDataUsingQuery()
            Assert.Equal(2.5D, CDec(Assert.Single(prices).Amnt_NR))
        End Using
    End Sub

    <Fact>
    Public Sub LocalCountAndPOAreUploadedAndTakeTheServerIds()
        Using device As New LocalDevice()
            Dim counts As New PosBeData.LocalInventoryCountCollection(device.Conn())
            ' The count is made only on the device; nothing is seeded on the server in this test.
            Dim count As PosBeData.LocalInventoryCount = counts.NewLocalInventoryCount()
            count.Name_TX = "Aisle 3" : count.Ref_Count_Sts_CD = "OPEN"
            ' The line is made through the count's child list, and only counts.Update is called.
            ' The later server checks rely on that one call saving the line as well.
            Dim countLine As PosBeData.LocalInventoryCountDtl = count.LocalInventoryCountDtls.NewLocalInventoryCountDtl()
            ' Item_ID 1 is set as a plain number; no item with that id is seeded in this test.
            countLine.Item_ID = 1 : countLine.Qty_NR = 7
            counts.Update()
            Dim pos As New PosBeData.LocalPOHeaderCollection(device.Conn())
            Dim po As PosBeData.LocalPOHeader = pos.NewLocalPOHeader()
            po.PO_No_TX = "D-1" : po.Ref_PO_Sts_CD = "OPEN"
            Dim poLine As PosBeData.LocalPODtl = po.LocalPODtls.NewLocalPODtl()
            poLine.Item_ID = 1 : poLine.Qty_NR = 12
            pos.Update()
            ' Both wait to be sent, as the store holds them and lists loaded from it read them.
            Dim waitingCounts As New PosBeData.LocalInventoryCountCollection(device.Conn())
            waitingCounts.LoadData()
            ' Updated_YN "Y" marks a row as still waiting to be sent.
            Assert.Equal("Y", Assert.Single(waitingCounts).Updated_YN)
            Dim waitingPOs As New PosBeData.LocalPOHeaderCollection(device.Conn())
            waitingPOs.LoadData()
            Assert.Equal("Y", Assert.Single(waitingPOs).Updated_YN)

            Dim du As New PosBeData.DataUpdater(device.Dm)
            ' Headers go up before their lines. The checks below expect each line to end up on its
            ' header's server id.
            du.UpdateInventoryCount() : du.UpdateInventoryCountDtl()
            du.UpdatePOHeader(False, String.Empty) : du.UpdatePODtl(False, String.Empty)

            Dim serverCounts As New PosBeData.TabletInventoryCountCollection(device.Dm)
            ' The server rows are found by the local ids, so the upload must carry those ids
            ' along.
            serverCounts.Query.SetWhere_Local_Inventory_Count_ID_Equals(count.Local_Inventory_Count_ID)
            serverCounts.LoadDataUsingQuery()
            Dim serverCountLines As New PosBeData.TabletInventoryCountDtlCollection(device.Dm)
            serverCountLines.Query.SetWhere_Local_Inventory_Count_Dtl_ID_Equals(countLine.Local_Inventory_Count_Dtl_ID)
            serverCountLines.LoadDataUsingQuery()
            Assert.Equal(Assert.Single(serverCounts).Inventory_Count_ID, Assert.Single(serverCountLines).Inventory_Count_ID)
            Assert.Equal(7D, serverCountLines(0).Qty_NR)
            ' Reloading the local list shows that the server's id was written back to the local
            ' count.
            counts.LoadData()
            Assert.Equal(serverCounts(0).Inventory_Count_ID, Assert.Single(counts).Inventory_Count_ID)
            Dim countLines As New PosBeData.LocalInventoryCountDtlCollection(device.Conn())
            countLines.LoadData()
            Assert.Equal(serverCountLines(0).Inventory_Count_Dtl_ID, Assert.Single(countLines).Inventory_Count_Dtl_ID)

            Dim serverPOs As New PosBeData.TabletPurchaseOrderCollection(device.Dm)
            serverPOs.Query.SetWhere_Local_PO_ID_Equals(po.Local_PO_ID)
            serverPOs.LoadDataUsingQuery()
            Dim serverPOLines As New PosBeData.TabletPurchaseOrderDtlCollection(device.Dm)
            serverPOLines.Query.SetWhere_Local_PO_Dtl_ID_Equals(poLine.Local_PO_Dtl_ID)
            serverPOLines.LoadDataUsingQuery()
            Assert.Equal(Assert.Single(serverPOs).PO_ID, Assert.Single(serverPOLines).PO_ID)
            Assert.Equal(12D, serverPOLines(0).Qty_NR)
            pos.LoadData()
            Assert.Equal(serverPOs(0).PO_ID, Assert.Single(pos).PO_ID)
            Dim poLines As New PosBeData.LocalPODtlCollection(device.Conn())
            poLines.LoadData()
            ' The server calls the line id PO_Detail_ID and the store calls it PO_Dtl_ID; the test
            ' expects the same value in both.
            Assert.Equal(serverPOLines(0).PO_Detail_ID, Assert.Single(poLines).PO_Dtl_ID)
        End Using
    End Sub
End Class

''' <summary>
''' Classes marked with this collection name never run alongside other tests.
''' </summary>
<CollectionDefinition("Settings folder", DisableParallelization:=True)>
Public Class SettingsFolderCollection
End Class

''' <summary>
''' PosBeUpdateSettings.xml in the settings folder (CommonApplicationData\StoreLIVE!\ and the start
''' folder's name), which every DataManager's LocalSettings reads: run alone.
''' </summary>
<Collection("Settings folder")>
Public Class LocalSettingsTests

    <Fact>
    Public Sub SettingsFileIsReadAndSavedBack()
        ' This is the machine-wide settings file, not a temporary copy, so the test writes it and
        ' deletes it in Finally.
        Dim file As String = PosBeData.LocalSettings.SettingsFullPathAndFileName
        ' CreateDirectory does nothing if the folder already exists.
        IO.Directory.CreateDirectory(PosBeData.LocalSettings.SettingsFullPath)
        Try
            ' Each setting is a name element with a setting attribute and a value child.
            IO.File.WriteAllText(file, "<?xml version=""1.0"" encoding=""utf-8""?><updatesettings>" &
                "<name setting=""LocalDatabasePath""><value>/var/lib/device/SLManager.s3db</value></name>" &
                "<name setting=""ServerAddress""><value>http://127.0.0.1:8731/PosBeService</value></name></updatesettings>")
            Dim settings As New PosBeData.LocalSettings()
            Assert.Equal("/var/lib/device/SLManager.s3db", settings.LocalDatabasePath)
            Assert.Equal("http://127.0.0.1:8731/PosBeService", settings.ServerAddress)

            settings.ServerAddress = "http://127.0.0.1:8732/PosBeService"
            ' The second instance still reads the unchanged LocalDatabasePath, which shows that
            ' Save writes back every setting, not just the changed one.
            settings.Save()
            Dim saved As New PosBeData.LocalSettings()
            Assert.Equal("/var/lib/device/SLManager.s3db", saved.LocalDatabasePath)
            Assert.Equal("http://127.0.0.1:8732/PosBeService", saved.ServerAddress)
        Finally
            ' Runs even when an assertion fails; only the file is removed, and the folder stays.
            IO.File.Delete(file)
        End Try
    End Sub
End Class
