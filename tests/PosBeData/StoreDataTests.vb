Imports PosBeData

''' <summary>
''' Rows the PosBeService stand-in keeps under the libraries' own keys, and its database maintenance.
''' </summary>
Public Class StoreDataTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub EachStoreKeepsItsOwnTaxesAndRegisters()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim taxes As New TaxStoreCollection(dm)
            ' Each row is {TAX_ID, Store_ID, rate}. TAX_ID 1 appears under stores 1 and 2, so both
            ' rows must be kept.
            For Each t As Object() In {New Object() {1, 1, 6D}, New Object() {1, 2, 7D}, New Object() {2, 2, 1D}}
                Dim tax As TaxStore = taxes.NewTaxStore()
                tax.TAX_ID = CDec(t(0)) : tax.Store_ID = CDec(t(1)) : tax.TAX_RATE = CDec(t(2)) : tax.TAX_CODE = "T" & t(0) : tax.DESCRIPTION = "Tax " & t(0)
            Next
            taxes.Update()
            Dim regs As New RegCollection(dm)
            ' Each row is {Reg_No_NR, Store_ID}: registers 1 and 2 belong to store 1, and register
            ' 3 to store 2.
            For Each r As Integer() In {New Integer() {1, 1}, New Integer() {2, 1}, New Integer() {3, 2}}
                Dim reg As Reg = regs.NewReg()
                reg.Reg_No_NR = r(0) : reg.Store_ID = r(1) : reg.Activ_YN = "Y"
            Next
            regs.Update()

            ' Called after the rows are saved, so the tax data Taxes works from includes them.
            dm.LoadNewObjects()
            ' Store "1" has only rate 6. Store "2" has rates 1 and 7, sorted before comparing.
            Assert.Equal({6D}, dm.Taxes.GetStoreTax("1", dm).Select(Function(t) t.Tax_Rate))
            Assert.Equal({1D, 7D}, dm.Taxes.GetStoreTax("2", dm).Select(Function(t) t.Tax_Rate).OrderBy(Function(r) r))
            Dim stored As New RegCollection(dm)
            stored.LoadDataUsingQuery()
            ' All three registers are kept, two of them under store 1.
            Assert.Equal({1D, 1D, 2D}, stored.Select(Function(r) r.Store_ID.Value).OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub DbMaintenanceAfterAnUpdateCompactsTheServiceDatabase()
        Using dm As DataManager = m_StandIn.NewDataManager()
            ' Where AutoUpdater reads the version file of the updates.
            Dim updates As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
            IO.Directory.CreateDirectory(updates)
            IO.File.WriteAllText(IO.Path.Combine(updates, "version.xml"), "<?xml version=""1.0""?><root><name setting=""Version""><value>1.0</value></name></root>")
            Dim settings As New SettingCollection(dm)
            ' The update path is saved with a trailing separator, followed by the version file
            ' name.
            For Each s As String() In {New String() {"UPDATEPATHNAME", updates & IO.Path.DirectorySeparatorChar}, New String() {"VERSIONFILENAME", "version.xml"}}
                Dim setting As Setting = settings.NewSetting()
                setting.Ref_Setting_CD = s(0) : setting.Value_TX = s(1) : setting.Activ_YN = "Y"
            Next
            settings.Update()
            ' Loaded after the settings are saved, so the DataManager has them.
            dm.LoadNewObjects()
            Dim depts As New DeptCollection(dm)
            ' 300 departments with names of 500+ characters make the file grow. Deleting them all
            ' leaves that space empty inside the file.
            For i As Integer = 1 To 300
                depts.NewDept().Name_TX = New String("x"c, 500) & i
            Next
            depts.Update()
            For Each d As Dept In depts.ToList()
                depts.Remove(d)
            Next
            depts.Update()
            ' The size is taken after the deletes and before maintenance.
            Dim size As Long = New IO.FileInfo(m_StandIn.DatabaseFile).Length

            Call New AutoUpdater(dm).DBMaintenance()
            ' Maintenance must shrink the file to less than half the size measured above.
            Assert.True(New IO.FileInfo(m_StandIn.DatabaseFile).Length < size / 2)
            IO.Directory.Delete(updates, True)
        End Using
    End Sub
End Class
