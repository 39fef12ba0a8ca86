Imports PosBeData

''' <summary>
''' BoLov's cache refresh picking up rows saved through the lists, and DataManager.Dispose stopping
''' the refresh timers, against the PosBeService stand-in.
''' </summary>
Public Class BoLovRefreshTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' xUnit creates the class fixture once for all tests in this class and passes it to each
    ''' constructor.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' Stores the settings (code, value), the user's right to see all departments and the departments
    ''' named, so BoLov's list is not empty at its start.
    ''' </summary>
    Private Sub Prepare(ByVal depts As String(), ParamArray settingValues As String())
        ' settingValues must hold code, value pairs; the loop reads the code at i and the value at
        ' i + 1.
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim settings As New SettingCollection(dm)
            For i As Integer = 0 To settingValues.Length - 1 Step 2
                Dim s As Setting = settings.NewSetting()
                s.Ref_Setting_CD = settingValues(i) : s.Value_TX = settingValues(i + 1) : s.Activ_YN = "Y"
            Next
            settings.Update()
            Dim rights As New SecurityObjectCollection(dm)
            Dim viewAll As SecurityObject = rights.NewSecurityObject()
            ' Grants user 1 READ on frmViewAllDept, active.
            viewAll.User_ID = 1 : viewAll.ObjectName = "frmViewAllDept" : viewAll.Ref_User_Action_CD = PosCommon.DB_Ref_User_Action_CD.READ : viewAll.Activ_YN = "Y"
            rights.Update()
            SaveDepts(dm, depts)
        End Using
    End Sub

    ''' <summary>
    ''' New departments saved through DeptCollection.Update, as a caller leaves Mod_DT: empty.
    ''' </summary>
    Private Shared Sub SaveDepts(ByVal dm As DataManager, ByVal names As String())
        ' All names are added first and saved with a single Update.
        Dim depts As New DeptCollection(dm)
        For Each name As String In names
            depts.NewDept().Name_TX = name
        Next
        depts.Update()
    End Sub

    ''' <summary>
    ''' Polls every 100 ms for up to 60 seconds, then checks once more, so a success arriving right
    ''' at the deadline still counts.
    ''' </summary>
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(60)
        While Not condition() AndAlso Now < until
            Threading.Thread.Sleep(100)
        End While
        Return condition()
    End Function

    <Fact>
    Public Sub DeptAndUnitSavedThroughTheirListsShowAfterTheNextRefresh()
        Prepare({"Produce"}, "REFRESHCACHETIME", "200")
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            ' Produce was saved by Prepare before LoadNewObjects, so it must be in the first list.
            Assert.Contains("Produce", dm.BoLov.GetDepts().Select(Function(d) d.Name_TX))
            dm.BoLov.GetUnitTypes()
            ' The first pass reloads every list; from the second on, only those of the tables named as modified.
            Dim initialLoad As Reflection.FieldInfo = GetType(BoLov).GetField("m_InitialLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.True(WaitFor(Function() Not CBool(initialLoad.GetValue(dm.BoLov))), "first pass")
            ' Both saves come after the first pass, so only the refresh of modified tables can
            ' bring them into the cache.
            SaveDepts(dm, {"Seafood"})
            Dim units As New RefUnitCollection(dm)
            Dim unit As RefUnit = units.NewRefUnit()
            unit.Unit_Name_TX = "Case" : unit.Activ_YN = "Y"
            units.Update()

            Assert.True(WaitFor(Function() dm.BoLov.GetDepts().Any(Function(d) d.Name_TX = "Seafood")), "dept")
            Assert.True(WaitFor(Function() dm.BoLov.GetUnitTypes().Any(Function(u) u.Unit_Name_TX = "Case")), "unit")
        End Using
    End Sub

    <Fact>
    Public Sub DisposeStopsTheSessionAndCacheRefresh()
        Prepare({"Produce"}, "REFRESHCACHETIME", "200", "SessionRefreshInterval", "0.02")
        Dim dm As DataManager = m_StandIn.NewDataManager()
        ' The session row below uses the same hash and is active, so session refreshes for this
        ' manager stamp its Last_Query_DT.
        dm.SessionHash = "session-1"
        Dim sessions As New ManagerSessionCollection(dm)
        Dim session As ManagerSession = sessions.NewManagerSession()
        session.Session_Hash_TX = "session-1" : session.Active_YN = "Y"
        sessions.Update()
        dm.LoadNewObjects()
        dm.BoLov.GetDepts()
        Dim initialLoad As Reflection.FieldInfo = GetType(BoLov).GetField("m_InitialLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.True(WaitFor(Function() Not CBool(initialLoad.GetValue(dm.BoLov))), "first pass")
        dm.Dispose()
        ' A session refresh the timer started before Dispose may still be on its way to the service.
        Threading.Thread.Sleep(3000)

        ' Each read goes through a new DataManager, not the disposed one.
        Dim lastQuery As Func(Of Date?) = Function()
                                              Dim stored As New ManagerSessionCollection(m_StandIn.NewDataManager())
                                              stored.Query.SetWhere_Session_Hash_TX_Equals("session-1")
                                              stored.LoadDataUsingQuery()
                                              Return stored(0).Last_Query_DT
                                          End Function
        ' The value must exist before the pause and stay the same after it, so no session refresh
        ' ran after Dispose.
        Dim before As Date? = lastQuery()
        Assert.True(before.HasValue)
        Using other As DataManager = m_StandIn.NewDataManager()
            ' Bakery is saved by another manager; the disposed manager's cache must not pick it
            ' up.
            SaveDepts(other, {"Bakery"})
        End Using
        Threading.Thread.Sleep(3000)
        Assert.Equal(before, lastQuery())
        Assert.DoesNotContain(dm.BoLov.GetDepts(), Function(d) d.Name_TX = "Bakery")
    End Sub

    <Fact>
    Public Sub RefreshGoesOnAfterTheServiceWasUnreachable()
        Prepare({"Produce"}, "REFRESHCACHETIME", "200")
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            dm.BoLov.GetDepts()
            Dim initialLoad As Reflection.FieldInfo = GetType(BoLov).GetField("m_InitialLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.True(WaitFor(Function() Not CBool(initialLoad.GetValue(dm.BoLov))), "first pass")
            ' The passes that run now find no service.
            Dim address As String = dm.EndPointAddress
            ' FreeAddress supplies an address where no service is listening; the original is
            ' restored after two seconds.
            dm.EndPointAddress = PosBeStandIn.FreeAddress()
            Threading.Thread.Sleep(2000)
            Using other As DataManager = m_StandIn.NewDataManager()
                ' Pantry is saved while dm cannot reach the service, and must still show once the
                ' address is back.
                SaveDepts(other, {"Pantry"})
            End Using
            dm.EndPointAddress = address

            Assert.True(WaitFor(Function() dm.BoLov.GetDepts().Any(Function(d) d.Name_TX = "Pantry")), "dept")
        End Using
    End Sub

    <Fact>
    Public Sub TaxDeactivatedAfterTheFirstPassLeavesTheCachedTaxes()
        Prepare({"Produce"}, "REFRESHCACHETIME", "200")
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim taxes As New TaxCollection(dm)
            Dim tax As Tax = taxes.NewTax()
            ' A city tax at rate 2, active, saved before LoadNewObjects, so it appears in the
            ' first list.
            tax.Tax_CD = "CITY" : tax.Name_TX = "City" : tax.Tax_Rate_NR = 2D : tax.Activ_YN = "Y"
            taxes.Update()
            dm.LoadNewObjects()
            Assert.Contains("CITY", dm.BoLov.GetTaxCodesNoAll().Select(Function(t) t.Tax_CD))
            Dim initialLoad As Reflection.FieldInfo = GetType(BoLov).GetField("m_InitialLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.True(WaitFor(Function() Not CBool(initialLoad.GetValue(dm.BoLov))), "first pass")
            ' Deactivated after the first pass, the tax must drop out of the cached list on a
            ' later refresh.
            tax.Activ_YN = "N"
            taxes.Update()

            Assert.True(WaitFor(Function() Not dm.BoLov.GetTaxCodesNoAll().Any(Function(t) t.Tax_CD = "CITY")), "tax")
        End Using
    End Sub

    <Fact>
    Public Sub ADropdownEntrySavedInactiveStaysOutOfTheListAfterAReload()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            dm.BoLov.GetrefCustomUserDropdown1sNoAll()
            Dim entries As New RefCustomUserDropdown1Collection(dm)
            ' Green is saved active and Old inactive; each code is the name in upper case.
            For Each e In {Tuple.Create("Green", "Y"), Tuple.Create("Old", "N")}
                Dim entry As RefCustomUserDropdown1 = entries.NewRefCustomUserDropdown1()
                entry.Ref_Custom_User_Dropdown_1_CD = e.Item1.ToUpper() : entry.Name_TX = e.Item1 : entry.Activ_YN = e.Item2
            Next
            entries.Update()
            ' After an explicit reload only the active entry may appear.
            dm.BoLov.ReloadrefCustomUserDropdown1s()

            Dim names As String() = dm.BoLov.GetrefCustomUserDropdown1sNoAll().Select(Function(d) d.Name_TX).ToArray()
            Assert.Contains("Green", names)
            Assert.DoesNotContain("Old", names)
        End Using
    End Sub

    <Fact>
    Public Sub CategoryAddedByNameLeavesInactiveCategoriesOutOfTheList()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            ' FindOrAddDeptByName supplies the department id that both categories hang on.
            Dim deli As Dept = New DeptCollection(dm).FindOrAddDeptByName("Deli")
            Dim categories As New CategoryCollection(dm)
            Dim old As Category = categories.NewCategory()
            old.Name_TX = "Closed" : old.Dept_ID = deli.Dept_ID : old.Activ_YN = "N"
            categories.Update()
            ' The category list is loaded while only the inactive category exists.
            dm.BoLov.GetCategories()

            ' Adding Salads by name must bring it into the list without letting the inactive
            ' Closed in.
            Dim salads As Category = New CategoryCollection(dm).FindOrAddCategoryByName(CInt(deli.Dept_ID), "Salads")

            Dim names As String() = dm.BoLov.GetCategories().Select(Function(c) c.Name_TX).ToArray()
            Assert.Contains("Salads", names)
            Assert.DoesNotContain("Closed", names)
        End Using
    End Sub
End Class
