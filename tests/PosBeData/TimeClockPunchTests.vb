Imports PosBeData

''' <summary>
''' TimeClockHelper punching, changing punches and adding hours through the PosBeService stand-in.
''' </summary>
Public Class TimeClockPunchTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' Shared by every test in the class through IClassFixture; each test opens its own DataManager
    ''' from it, but stored rows stay between tests, so each test keeps to its own users and days.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub PunchesInAndOutGiveEachUsersHoursForThePeriodOfTheSettings()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim settings As New SettingCollection(dm)
            ' Two settings define the pay period: a start 30 days before today and BIWEEK. With
            ' fourteen-day periods counted from that start, today (day 30) falls in the period
            ' covering days 28 to 41.
            For Each s As String() In {New String() {"TIMECLOCKPAYPERIODSTARTDATE", Today.AddDays(-30).ToShortDateString()}, New String() {"TimeClockPayPeriod", "BIWEEK"}}
                Dim setting As Setting = settings.NewSetting()
                setting.Ref_Setting_CD = s(0) : setting.Value_TX = s(1) : setting.Activ_YN = "Y"
            Next
            ' The settings are saved before LoadNewObjects and before the helper is built. The
            ' period lookups below rely on them being in place.
            settings.Update()
            dm.LoadNewObjects()
            Dim clock As New TimeClockHelper(dm)
            Dim start As Date = Today.AddHours(8)
            For Each user As Integer In {1, 2}
                Assert.True(clock.SubmitPunch(start, user, Now, "IN", "127.0.0.1", "TEST") > 0)
                ' Each user clocks out after 6 + user hours. User 1 leaves at 15:00 (7 hours) and
                ' user 2 at 16:00 (8 hours), the totals asserted below.
                clock.SubmitPunch(start.AddHours(6 + user), user, Now, "OUT", "127.0.0.1", "TEST")
            Next

            Dim periodId As Integer = clock.GetTimePeriodId(start)
            Assert.Equal(7.0F, clock.CountTotalHoursWorked(clock.GetPunches(userId:=1, timePeriodId:=periodId)))
            Assert.Equal(8.0F, clock.CountTotalHoursWorked(clock.GetPunches(userId:=2, timePeriodId:=periodId)))
            ' The period is the one the helper lists for today: fourteen days from the start setting.
            Dim periods As New TimePeriodCollection(dm)
            periods.Query.SetWhere_Time_Period_ID_Equals(periodId)
            periods.LoadDataUsingQuery()
            ' The listed period that contains today must share both bounds with the stored row for
            ' periodId, so the stored period and the helper's list agree.
            Dim listed As TimeObject = clock.getTimePeriodList("BIWEEK").First(Function(t) t.StartDate <= Today AndAlso Today <= t.EndDate)
            Assert.Equal(listed.StartDate, periods(0).Start_DT.Value)
            Assert.Equal(listed.EndDate, periods(0).End_DT.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePunchReplacesThePunchAndAddHoursPairsInWithOut()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim clock As New TimeClockHelper(dm)
            ' A day of its own, far from the other test's period around today.
            Dim day As New Date(2024, 3, 4)
            Dim first As Integer = clock.SubmitPunch(day.AddHours(9), 3, Now, "IN", "127.0.0.1", "TEST")
            ' Moves the IN from 09:00 to 10:00. The call returns a new punch id, and the old punch
            ' is expected to be deactivated and linked to the new one by Change_To_ID.
            Dim second As Integer = clock.ChangePunch(first, day.AddHours(10), 3, Now, "IN", "127.0.0.1", "TEST", "Y")
            ' onlyActiv:=False lets the lookup return the replaced punch, which is now inactive.
            Dim old As Punch = clock.GetPunchById(first, onlyActiv:=False)(0)
            Assert.Equal("N", old.Activ_YN)
            Assert.Equal(second, CInt(old.Change_To_ID))
            Assert.Equal(day.AddHours(10), Assert.Single(clock.GetPunches(userId:=3)).Punch_DT.Value)

            ' Adds 4.5 hours of VAC from 09:00 the day before, for both users 3 and 4. Each user
            ' gets an IN and an OUT whose span totals 4.5 hours, so the OUT falls at 13:30.
            clock.AddHours(day.AddDays(-1).AddHours(9), 4.5D, {3, 4}, "VAC")
            For Each user As Integer In {3, 4}
                Dim pair As PunchCollection = clock.GetPunches(userId:=user, punchTypeCode:="VAC", orderBy:=" Punch_DT asc ")
                Assert.Equal({"IN", "OUT"}, pair.Select(Function(p) p.Ref_Punch_CD))
                Assert.Equal(4.5F, clock.CountTotalHoursWorked(pair))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub WithNoLongShiftHoursSettingAPunchAfterAClockInIsAnOut()
        Using dm As DataManager = m_StandIn.NewDataManager()
            ' User 5 of its own, with no punch of the other tests; no LongShiftHours setting is stored.
            dm.UserInfo.UserId = 5
            dm.LoadNewObjects()
            Dim clock As New TimeClockHelper(dm)
            ' The two punches are an hour apart. The first, with no punch before it, is an IN; the
            ' second must be an OUT, not another IN.
            Assert.True(clock.SubmitBasicPunch(Now.AddHours(-1)) > 0)
            Assert.True(clock.SubmitBasicPunch(Now) > 0)
            Assert.Equal({"IN", "OUT"}, clock.GetPunches(userId:=5, orderBy:=" Punch_DT asc ").Select(Function(p) p.Ref_Punch_CD))
        End Using
    End Sub
End Class
