Imports PosBeData

''' <summary>
''' DeptCollection's and the scale lists' requests over the Emitter channel (DataManager.EmitterDataService),
''' answered by the PosBeService stand-in's responder from the same store as its WCF side.
''' </summary>
Public Class EmitterChannelTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' Shared fixture: the WCF comparisons read departments saved by every test in this class from
    ''' this one store.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' Stores the Emitter settings the responder listens under.
    ''' </summary>
    Private Shared Sub StoreEmitterSettings(ByVal dm As DataManager)
        Dim settings As New SettingCollection(dm)
        ' Each pair is a setting code and its value, and the values match the server, port,
        ' channel key and chatroom key passed to StartEmitter in the tests.
        For Each s As String() In {New String() {"EmitterServer", "127.0.0.1"}, New String() {"EmitterPort", "8085"}, New String() {"EmitterChannelKey", "channel-key"}, New String() {"EmitterChatroomKey", "store-1"}}
            Dim setting As Setting = settings.NewSetting()
            setting.Ref_Setting_CD = s(0) : setting.Value_TX = s(1) : setting.Activ_YN = "Y"
        Next
        ' A single Update saves all four settings.
        settings.Update()
    End Sub

    ''' <summary>
    ''' The departments as the WCF side gives them: Dept_ID and name, by Dept_ID.
    ''' </summary>
    Private Function DeptsOverWcf() As String()
        ' A separate DataManager on which LoadNewObjects is never called gives the reference list
        ' that the channel results are compared with.
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim depts As New DeptCollection(dm)
            depts.LoadDataUsingQuery()
            ' Each entry is the key and the name joined by a space, for example "5 Bakery";
            ' ordering by Dept_ID lets the two lists be compared entry by entry.
            Return depts.OrderBy(Function(d) d.Dept_ID).Select(Function(d) CInt(d.Dept_ID) & " " & d.Name_TX).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub DeptsGoOverTheChannelAndMatchWcf()
        ' The responder starts before the DataManager and listens under the same four values that
        ' StoreEmitterSettings saves; the outer Using disposes it after the DataManager.
        Using responder As PosBeServiceHost.EmitterResponder = m_StandIn.StartEmitter("127.0.0.1", 8085, "channel-key", "store-1")
            Using dm As DataManager = m_StandIn.NewDataManager()
                StoreEmitterSettings(dm)
                ' LoadNewObjects runs after the settings are stored, so the DataManager reads the
                ' Emitter settings.
                dm.LoadNewObjects()
                Dim produce As Dept = New DeptCollection(dm).FindOrAddDeptByName("Produce")
                Dim withCategory As New DeptCollection(dm)
                Dim bakery As Dept = withCategory.NewDept()
                bakery.Name_TX = "Bakery"
                bakery.Categories.NewCategory().Name_TX = "Bread"
                withCategory.Update()

                Dim loaded As New DeptCollection(dm)
                loaded.LoadDataUsingQuery()
                ' Both channels read the same store, so the channel's list must equal the WCF list
                ' item for item.
                Assert.Equal(DeptsOverWcf(), loaded.OrderBy(Function(d) d.Dept_ID).Select(Function(d) CInt(d.Dept_ID) & " " & d.Name_TX))
                loaded.LoadDataWithDetails(bakery.Dept_ID.Value)
                Assert.Equal("Bread", Assert.Single(Assert.Single(loaded).Categories).Name_TX)
                Assert.True(produce.Dept_ID > 0)
                ' Superset passes when every path the responder answered is one of these three; it
                ' does not require that each of them was used.
                Assert.Superset(New HashSet(Of String)({"/depts/GetDepts", "/depts/UpdateDepts", "/depts/GetDeptWithDetails"}), New HashSet(Of String)(responder.Answered))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ScaleLocationsAndBatchLinesGoOverTheChannel()
        Using responder As PosBeServiceHost.EmitterResponder = m_StandIn.StartEmitter("127.0.0.1", 8085, "channel-key", "store-1")
            Using dm As DataManager = m_StandIn.NewDataManager()
                StoreEmitterSettings(dm)
                dm.LoadNewObjects()
                Dim locations As New ScaleLocationCollection(dm)
                locations.NewScaleLocation().Value_TX = "Deli"
                locations.Update()
                ' LoadAllDataWithDetails reloads the collection after the save, so "Deli" has to
                ' come back from the store.
                locations.LoadAllDataWithDetails()
                Assert.Contains("Deli", locations.Select(Function(l) l.Value_TX))
                ' Lines made under a batch reach the DataManager through the batch's list.
                Dim lines As V_ScaleBatchDtlCollection = New V_ScaleBatchCollection(dm).NewV_ScaleBatch().ScaleBatchDetails
                lines.NewV_ScaleBatchDtl().PLU_TX = "101"
                lines.Update()
                ' A key above zero shows the line was saved.
                Assert.True(lines(0).Scale_Batch_Dtl_ID > 0)
                ' The save went over the channel to the line-update path.
                Assert.Contains("/v_scalebatchdtls/UpdateV_ScaleBatchDtls", responder.Answered)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AnUpdateInChunksIsStoredAsSent()
        Using responder As PosBeServiceHost.EmitterResponder = m_StandIn.StartEmitter("127.0.0.1", 8085, "channel-key", "store-1")
            Using dm As DataManager = m_StandIn.NewDataManager()
                StoreEmitterSettings(dm)
                dm.LoadNewObjects()
                Dim depts As New DeptCollection(dm)
                ' 400 names of 508 or more characters each, for example "Aisle 1 " followed by 500
                ' x's, plus one name with a backslash and embedded double quotes.
                Dim names As String() = Enumerable.Range(1, 400).Select(Function(i) "Aisle " & i & " " & New String("x"c, 500)).Concat({"C:\bin ""quoted"""}).ToArray()
                For Each name As String In names
                    depts.NewDept().Name_TX = name
                Next
                depts.Update()
                ' Every one of the 401 departments must come back from Update with a key.
                Assert.All(depts, Sub(d) Assert.True(d.Dept_ID > 0))
                Assert.Contains("/depts/UpdateDepts", responder.Answered)
            End Using
        End Using
        ' Read over WCF after both Usings have closed, so the result shows what the channel's
        ' update actually stored.
        Dim stored As String() = DeptsOverWcf()
        ' The backslash and the quotes must be stored unchanged.
        Assert.Contains(stored, Function(d) d.EndsWith(" C:\bin ""quoted"""))
        ' Exactly 400 stored names hold the 500-x run, so every long name arrived and none was
        ' stored twice.
        Assert.Equal(400, stored.Count(Function(d) d.Contains(New String("x"c, 500))))
    End Sub

    <Fact>
    Public Sub WithoutTheSettingsTheListsUseWcf()
        ' A fresh fixture has no Emitter settings in its store, but a responder still listens
        ' under the same values.
        Using standIn As New PosBeStandIn(), responder As PosBeServiceHost.EmitterResponder = standIn.StartEmitter("127.0.0.1", 8085, "channel-key", "store-1")
            Using dm As DataManager = standIn.NewDataManager()
                dm.LoadNewObjects()
                Dim produce As Dept = New DeptCollection(dm).FindOrAddDeptByName("Produce")
                Dim loaded As New DeptCollection(dm)
                loaded.LoadDataWithDetails(produce.Dept_ID.Value)
                Assert.Equal("Produce", Assert.Single(loaded).Name_TX)
                ' Nothing was answered, so the find-or-add and the detail load both went through
                ' WCF.
                Assert.Empty(responder.Answered)
            End Using
        End Using
    End Sub
End Class
