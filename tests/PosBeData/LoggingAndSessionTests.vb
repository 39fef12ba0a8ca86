''' <summary>
''' Logging.CreateSecurityLogFromList against the PosBeService stand-in.
''' </summary>
Public Class SecurityLogTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub LogsFromAListHoldTheStationsIPv4Address()
        Using dm As PosBeData.DataManager = m_StandIn.NewDataManager()
            PosBeData.Logging.CreateSecurityLogFromList(New List(Of String) From {"Price changed", "Item deleted"}, "EDIT", "OK", dm)
            Dim logs As New PosBeData.SecurityLogCollection(dm)
            logs.LoadDataUsingQuery()
            Assert.Equal(2, logs.Count)
            Assert.All(logs, Sub(l) Assert.Equal(Net.Sockets.AddressFamily.InterNetwork, Net.IPAddress.Parse(l.IP_Address_TX).AddressFamily))
        End Using
    End Sub
End Class

Public Class ManagerSessionTests

    <Fact>
    Public Sub LogoutWithoutADataManagerDoesNothing()
        Call New PosBeData.ManagerSessionBaseHelper().ManagerSessionLogout(Nothing, "closing")
    End Sub
End Class
