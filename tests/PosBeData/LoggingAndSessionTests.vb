''' <summary>
''' Logging.CreateSecurityLogFromList against the PosBeService stand-in.
''' </summary>
Public Class SecurityLogTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' xUnit makes one PosBeStandIn for the whole class and disposes it after the last test, so all
    ''' tests of this class share one server database.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub LogsFromAListHoldTheStationsIPv4Address()
        Using dm As PosBeData.DataManager = m_StandIn.NewDataManager()
            ' Each string in the list becomes its own log row, which gives the count of 2 below.
            PosBeData.Logging.CreateSecurityLogFromList(New List(Of String) From {"Price changed", "Item deleted"}, "EDIT", "OK", dm)
            Dim logs As New PosBeData.SecurityLogCollection(dm)
            logs.LoadDataUsingQuery()
            Assert.Equal(2, logs.Count)
            ' IPAddress.Parse throws on text that is not an address. InterNetwork means IPv4.
            Assert.All(logs, Sub(l) Assert.Equal(Net.Sockets.AddressFamily.InterNetwork, Net.IPAddress.Parse(l.IP_Address_TX).AddressFamily))
        End Using
    End Sub
End Class

Public Class ManagerSessionTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub LogoutByHashKeepsTheLogoutDateOfASessionAlreadyClosed()
        Using dm As PosBeData.DataManager = m_StandIn.NewDataManager()
            ' Two sessions of one hash: one closed two days ago, one still open.
            Dim closedAt As Date = Today.AddDays(-2).AddHours(9)
            Dim sessions As New PosBeData.ManagerSessionCollection(dm)
            ' The first session gets closedAt as its logout and the second gets none, so it is
            ' still open. Both logged in an hour before closedAt.
            For Each logout As Date? In {closedAt, CType(Nothing, Date?)}
                Dim s As PosBeData.ManagerSession = sessions.NewManagerSession()
                s.Session_Hash_TX = "H1" : s.Active_YN = "Y" : s.Login_DT = closedAt.AddHours(-1) : s.LogOut_DT = logout
            Next
            sessions.Update()

            ' Logout goes by session hash, so both H1 rows are touched.
            Call New PosBeData.ManagerSessionBaseHelper().ManagerSessionLogout(dm, "H1", "closing")
            Dim found As New PosBeData.ManagerSessionCollection(dm)
            found.Query.SetWhere_Session_Hash_TX_Equals("H1")
            found.LoadDataUsingQuery()
            ' LogOut_DT.Value throws on a null, so this also checks that the open session was
            ' given a logout date.
            Dim logouts As List(Of Date) = found.Select(Function(s) s.LogOut_DT.Value).OrderBy(Function(d) d).ToList()
            Assert.Equal(2, logouts.Count)
            ' After sorting, the two-day-old date comes first and must be unchanged; the other
            ' must be from the last minute.
            Assert.Equal(closedAt, logouts(0))
            Assert.True(logouts(1) > Now.AddMinutes(-1))
        End Using
    End Sub

    <Fact>
    Public Sub LogoutWithoutADataManagerDoesNothing()
        ' The test passes only if the call returns without throwing.
        Call New PosBeData.ManagerSessionBaseHelper().ManagerSessionLogout(Nothing, "closing")
    End Sub
End Class
