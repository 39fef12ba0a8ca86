Imports PosBeData

''' <summary>
''' TimeClockHelper's hour totals and approvals over punches saved through the PosBeService stand-in.
''' </summary>
Public Class TimeClockTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' Users 1 and 2 and the punch types REG and VAC; an IN and an OUT per day for each user from
    ''' monday to Saturday: user 1 08:00-17:30, user 2 08:00-15:15 (its last OUT not approved).
    ''' </summary>
    Private Shared Function SaveWeek(ByVal dm As DataManager, ByVal monday As Date) As PunchCollection
        Dim users As New V_UserCollection(dm)
        For Each id As Integer In {1, 2}
            Dim u As V_User = users.NewV_User()
            u.UserId = id : u.UserName = "user" & id : u.Name = "User " & id : u.Activ_YN = "Y"
        Next
        users.Update()
        Dim types As New RefPunchTypeCollection(dm)
        For Each cd As String In {"REG", "VAC"}
            Dim t As RefPunchType = types.NewRefPunchType()
            t.Ref_Punch_Type_CD = cd : t.Name_TX = If(cd = "REG", "Regular", "Vacation") : t.Activ_YN = "Y"
        Next
        types.Update()
        Dim punches As New PunchCollection(dm)
        For Each w In {Tuple.Create(1D, 6, 17.5), Tuple.Create(2D, 6, 15.25)}
            For d As Integer = 0 To w.Item2 - 1
                For Each p In {Tuple.Create("IN", 8.0), Tuple.Create("OUT", w.Item3)}
                    Dim punch As Punch = punches.NewPunch()
                    punch.UserID = w.Item1 : punch.Ref_Punch_CD = p.Item1 : punch.Ref_Punch_Type_CD = "REG"
                    punch.Punch_DT = monday.AddDays(d).AddHours(p.Item2)
                    punch.Activ_YN = "Y" : punch.Approved_YN = "Y" : punch.Pending_Deactivate_YN = "N"
                Next
            Next
        Next
        punches(punches.Count - 1).Approved_YN = "N"
        punches.Update()
        dm.LoadNewObjects()
        Return punches
    End Function

    <Fact>
    Public Sub AWeekWithoutSundayGivesHoursMinutesAndOvertimePerUser()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim monday As New Date(2024, 3, 4)
            SaveWeek(dm, monday)
            Dim helper As New TimeClockHelper(dm)
            Dim punches As PunchCollection = helper.GetPunches(startDate:=monday, endDate:=monday.AddDays(6), orderBy:="Punch_DT, UserID")

            ' Per user for the week: 57 hours (OVER 17h) and 43.5 hours (OVER 3h30m); no vacation.
            Dim week As HourTotalCollection = helper.getHourTotalsPerUser(punches)
            Dim rows = week.Select(Function(h) String.Format("{0} {1} {2:0.00} {3}h{4}m", h.UserId, h.PunchType, h.Hours, h.FullHours, h.FullMinutes))
            Assert.Equal({"1 OVER 17.00 17h0m", "1 REG 40.00 40h0m", "1 VAC 0.00 0h0m",
                          "2 OVER 3.50 3h30m", "2 REG 40.00 40h0m", "2 VAC 0.00 0h0m"}, rows)

            ' Per day: a 9.5-hour day reads 9h30m; overtime from the day that passes 40 hours on.
            Dim days As HourTotalCollection = helper.getHourTotalsPerDayPerUser(punches)
            Assert.Equal(12, days.Where(Function(h) h.PunchType = "REG").Count())
            Dim monday1 As HourTotal = days.Single(Function(h) h.UserId = 1 AndAlso h.StartDate = monday)
            Assert.Equal({9, 30}, {monday1.FullHours, monday1.FullMinutes})
            rows = days.Where(Function(h) h.StartDate >= monday.AddDays(4)).
                Select(Function(h) String.Format("{0} {1} {2:ddd} {3:0.00} {4}h{5}m", h.UserId, h.PunchType, h.StartDate, h.Hours, h.FullHours, h.FullMinutes))
            Assert.Equal({"1 REG Fri 2.00 2h0m", "1 REG Sat 0.00 0h0m", "2 REG Fri 7.25 7h15m", "2 REG Sat 3.75 3h45m",
                          "1 OVER Fri 7.50 7h30m", "1 OVER Sat 9.50 9h30m", "2 OVER Sat 3.50 3h30m"}, rows)

            ' Two such weeks from the year's first day: each week's REG hours past 40 alone are overtime.
            Dim january As New Date(2024, 1, 1)
            SaveWeek(dm, january) : SaveWeek(dm, january.AddDays(7))
            days = helper.getHourTotalsPerDayPerUser(helper.GetPunches(startDate:=january, endDate:=january.AddDays(13), orderBy:="Punch_DT, UserID"))
            Dim overtime = Function(user As Integer) days.Where(Function(h) h.UserId = user AndAlso h.PunchType = "OVER").Sum(Function(h) h.Hours)
            Assert.Equal({34D, 7D}, {overtime(1), overtime(2)})

            ' An IN of one type left open does not pair with the next type's lone OUT at 06:30, which counts 6.5 hours.
            Dim june As New Date(2024, 6, 3)
            Dim open As New PunchCollection(dm)
            For Each p In {Tuple.Create("IN", "REG", 8.0), Tuple.Create("OUT", "VAC", 30.5)}
                Dim punch As Punch = open.NewPunch()
                punch.UserID = 1 : punch.Ref_Punch_CD = p.Item1 : punch.Ref_Punch_Type_CD = p.Item2 : punch.Punch_DT = june.AddHours(p.Item3)
                punch.Activ_YN = "Y" : punch.Approved_YN = "Y" : punch.Pending_Deactivate_YN = "N"
            Next
            open.Update()
            punches = helper.GetPunches(startDate:=june, endDate:=june.AddDays(6), orderBy:="Punch_DT, UserID")
            week = helper.getHourTotalsPerUser(punches)
            days = helper.getHourTotalsPerDayPerUser(punches)
            Assert.Equal({6.5D, 6.5D}, {week.Single(Function(h) h.PunchType = "VAC").Hours, days.Single(Function(h) h.PunchType = "VAC").Hours})
        End Using
    End Sub

    <Fact>
    Public Sub OnlyUnapprovedOrPendingPunchesAreToApprove()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim monday As New Date(2024, 4, 1)
            Dim saved As PunchCollection = SaveWeek(dm, monday)
            Dim helper As New TimeClockHelper(dm)
            Dim unapproved As Punch = saved(saved.Count - 1)
            Dim toApprove As PunchErrorCollection = helper.GetPunchesToApprove(monday, monday.AddDays(7))
            Assert.Equal({unapproved.Punch_ID.Value}, toApprove.Select(Function(p) CDec(p.PunchId)))
            Assert.Equal("user2", toApprove(0).UserName)

            ' A punch awaiting deactivation is listed too; an id that no punch has changes nothing.
            Assert.Equal(CInt(saved(0).Punch_ID.Value), helper.DeactivatePunch(CInt(saved(0).Punch_ID.Value), "N"))
            Assert.Equal(0, helper.DeactivatePunch(99999, "Y"))
            toApprove = helper.GetPunchesToApprove(monday, monday.AddDays(7))
            Assert.Equal({saved(0).Punch_ID.Value, unapproved.Punch_ID.Value}, toApprove.Select(Function(p) CDec(p.PunchId)).OrderBy(Function(i) i))
        End Using
    End Sub
End Class
