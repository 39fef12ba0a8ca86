' Provides the time-clock operations over punch records. It queries punches through
' PunchCollection queries, submits and changes punches through the data service, and turns loaded
' punches into grid rows, hour totals, overtime splits and pairing errors. Submitting goes through
' GetInOutStatus, which reads the user's recent punches via GetPunches to choose IN or OUT. The
' grid builders place punches into alternating IN/OUT rows and then label any blank rows. The
' hour-total methods pair IN and OUT punches per punch type and move REG hours past 40 in a week
' into OVER rows.
Imports GalriVik

Public Class TimeClockHelper

    ''' <summary>
    ''' Supplies the data service client, settings, logged-in user info, auth token and lookup lists
    ''' used across the class; it is set by the constructor.
    ''' </summary>
    Private m_Datamanager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_Datamanager = dm
    End Sub

    ''' <summary>
    ''' Returns a collection rather than a single punch. It is empty when no punch has the id or the
    ''' row fails the filters. By default only active punches are returned, and approval is not
    ''' checked.
    ''' </summary>
    Public Function GetPunchById(punchId As Integer, Optional onlyActiv As Boolean = True, Optional onlyApproved As Boolean = False) As PunchCollection
        Dim theData As New PunchCollection(m_Datamanager)

        If onlyActiv Then
            theData.Query.SetWhere_Activ_YN_Equals("Y")
        End If

        If onlyApproved Then
            theData.Query.SetWhere_Approved_YN_Equals("Y")
        End If

        theData.Query.SetWhere_Punch_ID_Equals(punchId)
        theData.LoadDataUsingQuery()

        Return theData

    End Function

    ''' <summary>
    ''' Every filter is optional and is added only when its argument differs from its default: ids
    ''' of 0, an empty type code and a null list add nothing. A call with no arguments therefore
    ''' returns all active punches, newest first. userId and userIdList can both be given, and both
    ''' conditions are then set on the query.
    ''' </summary>
    Public Function GetPunches(Optional punchId As Integer = 0, Optional userId As Integer = 0, Optional timePeriodId As Integer = 0, Optional startDate As Date? = Nothing, Optional endDate As Date? = Nothing, Optional onlyActiv As Boolean = True, Optional onlyApproved As Boolean = False, Optional orderBy As String = " Punch_DT desc ", Optional punchTypeCode As String = "", Optional userIdList As List(Of String) = Nothing) As PunchCollection
        Dim theData As New PunchCollection(m_Datamanager)

        If punchId > 0 Then
            theData.Query.SetWhere_Punch_ID_Equals(punchId)
        End If

        If userId > 0 Then
            theData.Query.SetWhere_UserID_Equals(userId)
        End If

        If timePeriodId > 0 Then
            theData.Query.SetWhere_time_period_id_Equals(timePeriodId)
        End If

        ' A range needs startDate. An endDate passed without a startDate is ignored, while a
        ' startDate alone keeps only punches after it.
        If startDate IsNot Nothing Then
            If endDate IsNot Nothing Then
                theData.Query.SetWhere_Punch_DT_Range(startDate, endDate)
            Else
                theData.Query.SetWhere_Punch_DT_GreaterThan(startDate)
            End If
        End If

        If onlyActiv Then
            theData.Query.SetWhere_Activ_YN_Equals("Y")
        End If

        If onlyApproved Then
            theData.Query.SetWhere_Approved_YN_Equals("Y")
        End If

        If punchTypeCode <> "" Then
            theData.Query.SetWhere_Ref_Punch_Type_CD_Equals(punchTypeCode)
        End If

        If userIdList IsNot Nothing Then
            theData.Query.SetWhere_UserID_IN_List(userIdList)
        End If

        ' orderBy is placed on the query as raw text, so callers pass a column fragment such as "
        ' Punch_DT asc ". GetInOutStatus passes the descending form so that index 0 is the latest
        ' punch.
        theData.Query.OrderBy = orderBy

        theData.LoadDataUsingQuery()

        Return theData

    End Function

    ''' <summary>
    ''' Records a REG punch for the logged-in user at punchTime and picks the direction from the
    ''' current status: after an OUT it punches IN, and after a current IN it punches OUT. No recent
    ''' punch, or an IN older than the long-shift limit, also reads as OUT. Client time is the local
    ''' clock, the punch is marked approved with change-from id 0, and the service's integer result
    ''' is returned.
    ''' </summary>
    Public Function SubmitBasicPunch(punchTime As Date) As Integer

        Dim _dataService = m_Datamanager.DataService

        Dim systemsHelper As New SystemsHelper

        ' Uses the REG overload with the long-shift check applied. An IN left open longer than
        ' LongShiftHours therefore reads as OUT, and the next punch is another IN.
        Dim inOutStatus As String = GetInOutStatus(Convert.ToInt32(m_Datamanager.UserInfo.UserId), m_Datamanager.Settings.LongShiftHours, False)

        Dim refPunchCd As String = ""
        If inOutStatus = "OUT" Then
            refPunchCd = "IN"
        ElseIf inOutStatus = "IN" Then
            refPunchCd = "OUT"
        End If

        Dim result As Integer
        Try
            ' The service client is closed in Finally, so it is closed even when Punch throws; the
            ' exception still reaches the caller.
            result = _dataService.Punch(System.Convert.ToInt32(m_Datamanager.UserInfo.UserId), punchTime, Date.Now, refPunchCd, systemsHelper.GetIPv4Address, systemsHelper.GetComputerName, "Y", 0, m_Datamanager.UserAuth, "REG")
        Finally
            _dataService.Close()
        End Try

        Return result

    End Function


    ''' <param name="RefPunchCd">In,Out</param>
    Public Function SubmitPunch(PunchTime As Date, Optional UserId As Integer = 0, Optional ClientNow As Date? = Nothing, Optional RefPunchCd As String = "", Optional IPv4Address As String = "", Optional ComputerName As String = "", Optional ApprovedYN As String = "Y", Optional ChangeFromId As Integer = 0, Optional punchType As String = "REG", Optional ignoreMaxHoursSetting As Boolean = False) As Integer

        ' Every argument except PunchTime has a fallback: the logged-in user, the local clock, a
        ' direction derived from status, and this machine's IPv4 address and name. The log line is
        ' written before those fallbacks are applied, so a defaulted user is logged as 0.
        Logging.WriteMessage("Punch Attempted by: " & UserId.ToString & " for " & PunchTime.ToString & " at " & Now.ToString, m_Datamanager)

        Dim _dataService = m_Datamanager.DataService

        Dim systemsHelper As New SystemsHelper

        If UserId = 0 Then
            UserId = Convert.ToInt32(m_Datamanager.UserInfo.UserId)
        End If
        If ClientNow Is Nothing Then
            ClientNow = Date.Now
        End If
        If RefPunchCd = "" Then

            ' The status is read for the same punch type as the new punch, so REG and other types
            ' keep separate IN/OUT sequences. ChangePunch passes ignoreMaxHoursSetting as True, so
            ' for a change the last recorded direction is used however old it is. Any status other
            ' than IN gives IN, and that includes the OUT reported for a stale or missing punch.
            Dim inOutStatus As String = GetInOutStatus(UserId, punchType, m_Datamanager.Settings.LongShiftHours, ignoreMaxHoursSetting)

            RefPunchCd = "IN"
            If inOutStatus = "IN" Then
                RefPunchCd = "OUT"
            End If
        End If

        If IPv4Address = "" Then
            IPv4Address = systemsHelper.GetIPv4Address()
        End If

        If ComputerName = "" Then
            ComputerName = systemsHelper.GetComputerName()
        End If

        Dim result As Integer
        Try
            ' The service receives both the requested punch time and the client's current time.
            ' ChangeFromId is 0 for ordinary punches and is the replaced punch's id when the call
            ' comes from ChangePunch.
            result = _dataService.Punch(UserId, PunchTime, ClientNow, RefPunchCd, IPv4Address, ComputerName, ApprovedYN, ChangeFromId, m_Datamanager.UserAuth, punchType)
        Finally
            _dataService.Close()
        End Try

        Logging.WriteMessage("Punch Result is: " & result.ToString, m_Datamanager)

        Return result

    End Function

    ''' <summary>
    ''' Submits a replacement REG punch that records oldPunchId as the punch it changes from, with
    ''' the long-shift check turned off for the direction lookup. Arguments are passed straight
    ''' through, so a UserId of 0, a null ClientNow, or an empty RefPunchCd, IPv4Address or
    ''' ComputerName still gets SubmitPunch's fallbacks. A non-positive oldPunchId submits nothing
    ''' and returns 0.
    ''' </summary>
    Public Function ChangePunch(oldPunchId As Integer, PunchTime As Date, UserId As Integer, ClientNow As Date?, RefPunchCd As String, IPv4Address As String, ComputerName As String, ApprovedYN As String) As Integer

        If oldPunchId > 0 Then
            Return SubmitPunch(PunchTime, UserId, ClientNow, RefPunchCd, IPv4Address, ComputerName, ApprovedYN, oldPunchId, "REG", True)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Builds pay-period choices anchored on the TIMECLOCKPAYPERIODSTARTDATE setting. Periods are 7
    ''' days long, or 14 when periodCode is BIWEEK in any letter case. Periods from the anchor up to
    ''' the one starting on or before today come first, newest first, followed by periods before the
    ''' anchor going back about two years, also newest first. An empty periodCode returns an empty
    ''' list. Each entry's text and value read "start - end" in the short date format.
    ''' </summary>
    Public Function getTimePeriodList(Optional periodCode As String = "WEEK") As BindingListView(Of TimeObject)

        Dim ts As New BindingListView(Of TimeObject)

        ' Value_TX is converted implicitly to a Date, so the setting must hold text the current
        ' culture can parse as a date, or this line throws.
        Dim startDate As Date = m_Datamanager.Settings.GetSetting("TIMECLOCKPAYPERIODSTARTDATE", Nothing, -1).Value_TX
        Dim today As Date = startDate

        Dim iterator As Integer
        Dim addDate As Integer

        Dim id As Integer = 0

        If periodCode <> String.Empty Then

            iterator = 7

            If periodCode.ToUpper() = "BIWEEK" Then

                iterator = 14

            End If

            ' Forward periods: each starts at today and ends iterator-1 days later. Example with 7
            ' days and anchor day D: D to D+6, then D+7 to D+13, and so on. The last period is the
            ' one whose start is on or before the current date, so it can end in the future.
            Do While today <= Date.Today

                Dim theText As String = today.ToShortDateString & " - " & today.AddDays(iterator - 1).ToShortDateString

                id += 1

                Dim t As New TimeObject(theText, theText, id, today, today.AddDays(iterator - 1))
                ts.Add(t)

                today = today.AddDays(iterator)

            Loop

            'Default view is Descending order
            ts = reverseTimeObjectList(ts)

            ' today now marks the end of the newest backward period, the day before the anchor, so
            ' backward periods adjoin the forward ones without overlap.
            today = startDate.AddDays(-1)

            addDate = -1

            ' Backward periods: addDate of -1 makes the offsets negative, so each period runs from
            ' today-(iterator-1) to today. Example with 7 days: D-7 to D-1, then D-14 to D-8. The
            ' loop stops once a period end is earlier than two years before the current date.
            ' These periods are appended after the reversed forward list, so the whole list stays
            ' newest first.
            Do While today >= Date.Today.AddYears(-2)

                Dim theText As String = today.AddDays((iterator - 1) * addDate).ToShortDateString & " - " & today.ToShortDateString

                id += 1

                Dim t As New TimeObject(theText, theText, id, today.AddDays((iterator - 1) * addDate), today)
                ts.Add(t)

                today = today.AddDays(iterator * addDate)

            Loop

        End If

        ' The IDs given in the loops follow build order. Renumbering here makes each ID equal to
        ' the entry's index in the returned list.
        id = 0

        For Each timeObject In ts

            timeObject.ID = id
            id += 1

        Next

        Return ts

    End Function

    ''' <summary>
    ''' Lays out punches as a week grid. Each row holds at most one punch per weekday, and rows
    ''' alternate IN and OUT starting with IN. A weekday's punches fill rows from the top in
    ''' collection order; nothing here sorts them, so the caller's order is the order shown.
    ''' </summary>
    Public Function GetPunchesWeekCollection(punches As PunchCollection) As PunchesWeekCollection

        Dim sundays As New Dictionary(Of Integer, Date)
        Dim mondaysIn As New Dictionary(Of Integer, Date)
        Dim mondaysOut As New Dictionary(Of Integer, Date)
        Dim tuesdaysIn As New Dictionary(Of Integer, Date)
        Dim tuesdaysOut As New Dictionary(Of Integer, Date)
        Dim wednesdaysIn As New Dictionary(Of Integer, Date)
        Dim wednesdaysOut As New Dictionary(Of Integer, Date)
        Dim thursdaysIn As New Dictionary(Of Integer, Date)
        Dim thursdaysOut As New Dictionary(Of Integer, Date)
        Dim fridaysIn As New Dictionary(Of Integer, Date)
        Dim fridaysOut As New Dictionary(Of Integer, Date)
        Dim saturdaysIn As New Dictionary(Of Integer, Date)
        Dim saturdaysOut As New Dictionary(Of Integer, Date)

        Dim sundaysIn As New Dictionary(Of Integer, Date)
        Dim sundaysOut As New Dictionary(Of Integer, Date)

        Dim mondays As New Dictionary(Of Integer, Date)
        Dim tuesdays As New Dictionary(Of Integer, Date)
        Dim wednesdays As New Dictionary(Of Integer, Date)
        Dim thursdays As New Dictionary(Of Integer, Date)
        Dim fridays As New Dictionary(Of Integer, Date)
        Dim saturdays As New Dictionary(Of Integer, Date)

        Dim inDaysList As New List(Of Dictionary(Of Integer, Date)) From {mondaysIn, tuesdaysIn, wednesdaysIn, thursdaysIn, fridaysIn, saturdaysIn, sundaysIn}
        Dim outDaysList As New List(Of Dictionary(Of Integer, Date)) From {mondaysOut, tuesdaysOut, wednesdaysOut, thursdaysOut, fridaysOut, saturdaysOut, sundaysOut}
        Dim allDaysList As New List(Of Dictionary(Of Integer, Date)) From {mondays, tuesdays, wednesdays, thursdays, fridays, saturdays, sundays}

        ' Dictionary.Add throws on a repeated key, so the collection must not hold the same
        ' Punch_ID twice. Every punch must also have a Punch_DT here, because .Value is read
        ' without a null check.
        For Each punch In punches

            Select Case punch.Punch_DT.Value.DayOfWeek
                Case DayOfWeek.Monday
                    If punch.Ref_Punch_CD = "IN" Then
                        mondaysIn.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    Else
                        mondaysOut.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    End If
                    mondays.Add(punch.Punch_ID, punch.Punch_DT.Value)
                Case DayOfWeek.Tuesday
                    If punch.Ref_Punch_CD = "IN" Then
                        tuesdaysIn.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    Else
                        tuesdaysOut.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    End If
                    tuesdays.Add(punch.Punch_ID, punch.Punch_DT.Value)
                Case DayOfWeek.Wednesday
                    If punch.Ref_Punch_CD = "IN" Then
                        wednesdaysIn.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    Else
                        wednesdaysOut.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    End If
                    wednesdays.Add(punch.Punch_ID, punch.Punch_DT.Value)
                Case DayOfWeek.Thursday
                    If punch.Ref_Punch_CD = "IN" Then
                        thursdaysIn.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    Else
                        thursdaysOut.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    End If
                    thursdays.Add(punch.Punch_ID, punch.Punch_DT.Value)
                Case DayOfWeek.Friday
                    If punch.Ref_Punch_CD = "IN" Then
                        fridaysIn.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    Else
                        fridaysOut.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    End If
                    fridays.Add(punch.Punch_ID, punch.Punch_DT.Value)
                Case DayOfWeek.Saturday
                    If punch.Ref_Punch_CD = "IN" Then
                        saturdaysIn.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    Else
                        saturdaysOut.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    End If
                    saturdays.Add(punch.Punch_ID, punch.Punch_DT.Value)
                Case DayOfWeek.Sunday
                    If punch.Ref_Punch_CD = "IN" Then
                        sundaysIn.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    Else
                        sundaysOut.Add(punch.Punch_ID, punch.Punch_DT.Value)
                    End If
                    sundays.Add(punch.Punch_ID, punch.Punch_DT.Value)
            End Select

        Next

        Dim inMaxLen As Integer = 0
        Dim outMaxLen As Integer = 0
        Dim maxLen As Integer = 0

        For Each punchDictionary In inDaysList
            If punchDictionary.Count > inMaxLen Then
                inMaxLen = punchDictionary.Count
            End If
        Next

        For Each punchDictionary In outDaysList
            If punchDictionary.Count > outMaxLen Then
                outMaxLen = punchDictionary.Count
            End If
        Next

        maxLen = inMaxLen + outMaxLen

        ' Rows 0 and 1 are created up front as IN and OUT, so even an empty punch collection
        ' yields one IN row and one OUT row.
        Dim punchesWeek As New PunchesWeekCollection

        Dim inPunchesWeek As New PunchesWeek
        inPunchesWeek.RowCode = "IN"
        Dim outPunchesWeek As New PunchesWeek
        outPunchesWeek.RowCode = "OUT"

        punchesWeek.Add(inPunchesWeek)
        punchesWeek.Add(outPunchesWeek)

        ' Weekdays run Sunday to Saturday. dgCount restarts at 0 for each day, so each day's
        ' column is filled from the top row independently of the others.
        For w As Integer = DayOfWeek.Sunday To DayOfWeek.Saturday

            Dim theDay = CType(w, DayOfWeek)

            Dim dayGroup As New PunchCollection

            ' This pass scans all punches again for each weekday and skips any without a Punch_DT.
            For Each punch As Punch In punches

                If punch.Punch_DT IsNot Nothing Then
                    Dim thisDayOfWeek As Date = punch.Punch_DT
                    If thisDayOfWeek.DayOfWeek = theDay Then

                        dayGroup.Add(punch)

                    End If
                End If
            Next

            Dim dgCount As Integer = 0

            For Each punchInGroup As Punch In dayGroup

                Dim theDate As Date
                If punchInGroup.Punch_DT IsNot Nothing Then
                    theDate = punchInGroup.Punch_DT
                End If

                ' Keeps each punch on a row of matching direction: even rows are IN and odd rows
                ' are OUT. An OUT that lands on an even row, or an IN that lands on an odd row,
                ' moves down one row and leaves a gap. Example for one day with IN, OUT, OUT: rows
                ' 0 and 1 take the first two punches, then dgCount is 2, so the second OUT moves
                ' to row 3 and row 2 stays empty for that day.
                If (dgCount Mod 2) = 0 Then
                    If punchInGroup.Ref_Punch_CD = "OUT" Then
                        dgCount += 1
                    End If
                Else
                    If punchInGroup.Ref_Punch_CD = "IN" Then
                        dgCount += 1
                    End If

                End If

                ' Rows are appended until index dgCount exists. A row added only to reach that
                ' index, such as row 2 in the example above, has no RowCode yet;
                ' FindMissingRowCodesWeek labels it afterwards.
                Do While punchesWeek.Count < (dgCount + 1)
                    Dim row As New PunchesWeek
                    punchesWeek.Add(row)
                Loop


                ' A row's code is set only by the first punch that lands on it, and is taken from
                ' the parity of its index.
                If punchesWeek(dgCount).RowCode = "" Then
                    If dgCount Mod 2 = 0 Then
                        punchesWeek(dgCount).RowCode = "IN"
                    Else
                        punchesWeek(dgCount).RowCode = "OUT"
                    End If
                End If

                ' PunchesWeek is filled by reflection. The property named after the English
                ' weekday name (DayOfWeek.ToString, e.g. Monday) gets the punch time,
                ' <Day>_PunchID gets the id, and <Day>_RefPunchTypeCD gets the first character of
                ' the punch type code. Renaming those properties stops them being filled without
                ' any error. An empty type code throws in Substring.
                Dim pInfos As System.Reflection.PropertyInfo() = punchesWeek(dgCount).GetType().GetProperties()
                For Each pInfo As System.Reflection.PropertyInfo In pInfos

                    If pInfo.Name = theDate.DayOfWeek.ToString Then
                        pInfo.SetValue(punchesWeek(dgCount), theDate, Nothing)
                    ElseIf pInfo.Name = theDate.DayOfWeek.ToString & "_PunchID" Then
                        pInfo.SetValue(punchesWeek(dgCount), Convert.ToInt32(punchInGroup.Punch_ID.Value), Nothing)
                    ElseIf pInfo.Name = theDate.DayOfWeek.ToString & "_RefPunchTypeCD" Then
                        pInfo.SetValue(punchesWeek(dgCount), punchInGroup.Ref_Punch_Type_CD.Substring(0, 1), Nothing)
                    End If

                Next

                ' Moves past the row just filled, so the next punch of the same day goes on the
                ' following row.
                dgCount += 1

            Next

        Next

        ' Labels the gap rows so they continue the IN/OUT alternation.
        punchesWeek = FindMissingRowCodesWeek(punchesWeek)

        Return punchesWeek

    End Function

    ''' <summary>
    ''' Two-week version of the grid. It uses the same row placement as GetPunchesWeekCollection,
    ''' but property names carry a week suffix: Monday1 for the first week and Monday2 for the
    ''' second. weekOfYear1 and weekofYear2 are the week numbers of the two weeks. A second week of
    ''' 1 or 2 after a first week above 50 is treated as the year rolling over.
    ''' </summary>
    Public Function GetPunchesBiWeekCollection(punches As PunchCollection, weekOfYear1 As Integer, weekofYear2 As Integer) As PunchesBiweekCollection

        Dim mondaysIn1 As New Dictionary(Of Integer, Date)
        Dim mondaysOut1 As New Dictionary(Of Integer, Date)
        Dim mondaysIn2 As New Dictionary(Of Integer, Date)
        Dim mondaysOut2 As New Dictionary(Of Integer, Date)
        Dim mondays As New Dictionary(Of Integer, Date)
        Dim tuesdaysIn1 As New Dictionary(Of Integer, Date)
        Dim tuesdaysOut1 As New Dictionary(Of Integer, Date)
        Dim tuesdaysIn2 As New Dictionary(Of Integer, Date)
        Dim tuesdaysOut2 As New Dictionary(Of Integer, Date)
        Dim tuesdays As New Dictionary(Of Integer, Date)
        Dim wednesdaysIn1 As New Dictionary(Of Integer, Date)
        Dim wednesdaysOut1 As New Dictionary(Of Integer, Date)
        Dim wednesdaysIn2 As New Dictionary(Of Integer, Date)
        Dim wednesdaysOut2 As New Dictionary(Of Integer, Date)
        Dim wednesdays As New Dictionary(Of Integer, Date)
        Dim thursdaysIn1 As New Dictionary(Of Integer, Date)
        Dim thursdaysOut1 As New Dictionary(Of Integer, Date)
        Dim thursdaysIn2 As New Dictionary(Of Integer, Date)
        Dim thursdaysOut2 As New Dictionary(Of Integer, Date)
        Dim thursdays As New Dictionary(Of Integer, Date)
        Dim fridaysIn1 As New Dictionary(Of Integer, Date)
        Dim fridaysOut1 As New Dictionary(Of Integer, Date)
        Dim fridaysIn2 As New Dictionary(Of Integer, Date)
        Dim fridaysOut2 As New Dictionary(Of Integer, Date)
        Dim fridays As New Dictionary(Of Integer, Date)
        Dim saturdaysIn1 As New Dictionary(Of Integer, Date)
        Dim saturdaysOut1 As New Dictionary(Of Integer, Date)
        Dim saturdaysIn2 As New Dictionary(Of Integer, Date)
        Dim saturdaysOut2 As New Dictionary(Of Integer, Date)
        Dim saturdays As New Dictionary(Of Integer, Date)
        Dim sundaysIn1 As New Dictionary(Of Integer, Date)
        Dim sundaysOut1 As New Dictionary(Of Integer, Date)
        Dim sundaysIn2 As New Dictionary(Of Integer, Date)
        Dim sundaysOut2 As New Dictionary(Of Integer, Date)
        Dim sundays As New Dictionary(Of Integer, Date)

        ' Week numbers come from the current culture's calendar, week rule and first day of week,
        ' so callers must compute weekOfYear1 and weekofYear2 the same way for the comparisons to
        ' line up.
        Dim objFormatInfo As Globalization.DateTimeFormatInfo = Globalization.DateTimeFormatInfo.CurrentInfo
        Dim objCalendar As Globalization.Calendar = objFormatInfo.Calendar

        Dim firstWeekInList As New List(Of Dictionary(Of Integer, Date)) From {mondaysIn1, tuesdaysIn1, wednesdaysIn1, thursdaysIn1, fridaysIn1, saturdaysIn1, sundaysIn1}
        Dim secondWeekInList As New List(Of Dictionary(Of Integer, Date)) From {mondaysIn2, tuesdaysIn2, wednesdaysIn2, thursdaysIn2, fridaysIn2, saturdaysIn2, sundaysIn2}
        Dim firstWeekOutList As New List(Of Dictionary(Of Integer, Date)) From {mondaysOut1, tuesdaysOut1, wednesdaysOut1, thursdaysOut1, fridaysOut1, saturdaysOut1, sundaysOut1}
        Dim secondWeekOutList As New List(Of Dictionary(Of Integer, Date)) From {mondaysOut2, tuesdaysOut2, wednesdaysOut2, thursdaysOut2, fridaysOut2, saturdaysOut2, sundaysOut2}
        Dim allDaysList As New List(Of Dictionary(Of Integer, Date)) From {mondays, tuesdays, wednesdays, thursdays, fridays, saturdays, sundays}

        ' The duplicate-key and non-null Punch_DT requirements of the weekly grid apply here as
        ' well.
        For Each punch In punches
            Dim punchDT = punch.Punch_DT.Value
            Dim punchCD = punch.Ref_Punch_CD
            Dim weekOfYear As Integer = 0
            weekOfYear = objCalendar.GetWeekOfYear(punchDT, objFormatInfo.CalendarWeekRule, objFormatInfo.FirstDayOfWeek)

            If weekOfYear = weekOfYear1 Or (weekOfYear > weekOfYear1 And weekofYear2 = 1) Then
                Select Case punchDT.DayOfWeek
                    Case DayOfWeek.Monday
                        If punchCD = "IN" Then
                            mondaysIn1.Add(punch.Punch_ID, punchDT)
                        Else
                            mondaysOut1.Add(punch.Punch_ID, punchDT)
                        End If
                        mondays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Tuesday
                        If punchCD = "IN" Then
                            tuesdaysIn1.Add(punch.Punch_ID, punchDT)
                        Else
                            tuesdaysOut1.Add(punch.Punch_ID, punchDT)
                        End If
                        tuesdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Wednesday
                        If punchCD = "IN" Then
                            wednesdaysIn1.Add(punch.Punch_ID, punchDT)
                        Else
                            wednesdaysOut1.Add(punch.Punch_ID, punchDT)
                        End If
                        wednesdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Thursday
                        If punchCD = "IN" Then
                            thursdaysIn1.Add(punch.Punch_ID, punchDT)
                        Else
                            thursdaysOut1.Add(punch.Punch_ID, punchDT)
                        End If
                        thursdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Friday
                        If punchCD = "IN" Then
                            fridaysIn1.Add(punch.Punch_ID, punchDT)
                        Else
                            fridaysOut1.Add(punch.Punch_ID, punchDT)
                        End If
                        fridays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Saturday
                        If punchCD = "IN" Then
                            saturdaysIn1.Add(punch.Punch_ID, punchDT)
                        Else
                            saturdaysOut1.Add(punch.Punch_ID, punchDT)
                        End If
                        saturdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Sunday
                        If punchCD = "IN" Then
                            sundaysIn1.Add(punch.Punch_ID, punchDT)
                        Else
                            sundaysOut1.Add(punch.Punch_ID, punchDT)
                        End If
                        sundays.Add(punch.Punch_ID, punchDT)
                End Select

            Else
                Select Case punchDT.DayOfWeek
                    Case DayOfWeek.Monday
                        If punchCD = "IN" Then
                            mondaysIn2.Add(punch.Punch_ID, punchDT)
                        Else
                            mondaysOut2.Add(punch.Punch_ID, punchDT)
                        End If
                        mondays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Tuesday
                        If punchCD = "IN" Then
                            tuesdaysIn2.Add(punch.Punch_ID, punchDT)
                        Else
                            tuesdaysOut2.Add(punch.Punch_ID, punchDT)
                        End If
                        tuesdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Wednesday
                        If punchCD = "IN" Then
                            wednesdaysIn2.Add(punch.Punch_ID, punchDT)
                        Else
                            wednesdaysOut2.Add(punch.Punch_ID, punchDT)
                        End If
                        wednesdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Thursday
                        If punchCD = "IN" Then
                            thursdaysIn2.Add(punch.Punch_ID, punchDT)
                        Else
                            thursdaysOut2.Add(punch.Punch_ID, punchDT)
                        End If
                        thursdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Friday
                        If punchCD = "IN" Then
                            fridaysIn2.Add(punch.Punch_ID, punchDT)
                        Else
                            fridaysOut2.Add(punch.Punch_ID, punchDT)
                        End If
                        fridays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Saturday
                        If punchCD = "IN" Then
                            saturdaysIn2.Add(punch.Punch_ID, punchDT)
                        Else
                            saturdaysOut2.Add(punch.Punch_ID, punchDT)
                        End If
                        saturdays.Add(punch.Punch_ID, punchDT)
                    Case DayOfWeek.Sunday
                        If punchCD = "IN" Then
                            sundaysIn2.Add(punch.Punch_ID, punchDT)
                        Else
                            sundaysOut2.Add(punch.Punch_ID, punchDT)
                        End If
                        sundays.Add(punch.Punch_ID, punchDT)
                End Select

            End If

        Next

        Dim inMaxLen As Integer = 0
        Dim outMaxLen As Integer = 0
        Dim maxLen As Integer = 0

        For Each punchDictionary In firstWeekInList
            If punchDictionary.Count > inMaxLen Then
                inMaxLen = punchDictionary.Count
            End If
        Next

        For Each punchDictionary In secondWeekInList
            If punchDictionary.Count > inMaxLen Then
                inMaxLen = punchDictionary.Count
            End If
        Next

        For Each punchDictionary In firstWeekOutList
            If punchDictionary.Count > outMaxLen Then
                outMaxLen = punchDictionary.Count
            End If
        Next

        For Each punchDictionary In secondWeekOutList
            If punchDictionary.Count > outMaxLen Then
                outMaxLen = punchDictionary.Count
            End If
        Next

        maxLen = inMaxLen + outMaxLen

        Dim punchesBiweek As New PunchesBiweekCollection

        Dim inPunchesBiweek As New PunchesBiweek
        inPunchesBiweek.RowCode = "IN"
        Dim outPunchesBiweek As New PunchesBiweek
        outPunchesBiweek.RowCode = "OUT"

        punchesBiweek.Add(inPunchesBiweek)
        punchesBiweek.Add(outPunchesBiweek)

        Dim count As Integer = 1

        Dim week As Integer

        ' Chooses the last week to iterate. Normally that is weekofYear2, but at a year boundary
        ' it becomes weekOfYear1 + 1. Example: weekOfYear1 52 and weekofYear2 1 give 53, so the
        ' loop below still runs upward over 52 and 53.
        If weekofYear2 < 3 AndAlso weekOfYear1 > 50 Then
            week = weekOfYear1 + 1
        Else
            week = weekofYear2
        End If

        ' count is the column suffix: 1 on the first pass of w and 2 on the second. If week is
        ' below weekOfYear1, the loop does not run and only the labelled preset rows are returned.
        For w As Integer = weekOfYear1 To week

            For i As Integer = DayOfWeek.Sunday To DayOfWeek.Saturday

                Dim theDay = CType(i, DayOfWeek)

                Dim dayGroup As New PunchCollection

                For Each punch As Punch In punches

                    If punch.Punch_DT IsNot Nothing Then
                        Dim punchDT As Date = punch.Punch_DT
                        ' Each punch is assigned to a week by the week number of the Sunday on or
                        ' before it. All seven days from that Sunday to the next Saturday
                        ' therefore share one number, even when they straddle a year boundary.
                        Dim punchDay As Date = punchDT.AddDays(0 - punchDT.DayOfWeek)

                        Dim weekOfYear As Integer = objCalendar.GetWeekOfYear(punchDay, objFormatInfo.CalendarWeekRule, objFormatInfo.FirstDayOfWeek)

                        If punchDT.DayOfWeek = theDay Then
                            ' On the rollover pass (w above 52 and equal to week), punches whose
                            ' Sunday falls in week 1 or 2 of the new year are taken instead.
                            ' Example: weekOfYear1 52 and weekofYear2 1 give passes w = 52 and 53,
                            ' and the second pass fills the ...2 columns from punches whose Sunday
                            ' is in week 1 or 2.
                            If (weekOfYear = w Or (w > 52 And w = week And weekOfYear < 3)) Then
                                dayGroup.Add(punch)
                            End If
                        End If
                    End If
                Next

                Dim dgCount As Integer = 0

                For Each punchInGroup As Punch In dayGroup

                    Dim theDate As Date
                    If punchInGroup.Punch_DT IsNot Nothing Then
                        theDate = punchInGroup.Punch_DT
                    End If

                    ' Same parity rule as the weekly grid: even rows are IN, odd rows are OUT, and
                    ' a punch of the wrong direction is pushed one row down.
                    If (dgCount Mod 2) = 0 Then
                        If punchInGroup.Ref_Punch_CD = "OUT" Then
                            dgCount += 1
                        End If
                    Else
                        If punchInGroup.Ref_Punch_CD = "IN" Then
                            dgCount += 1
                        End If

                    End If

                    Do While punchesBiweek.Count < (dgCount + 1)
                        Dim row As New PunchesBiweek
                        punchesBiweek.Add(row)
                    Loop
                    If punchesBiweek(dgCount).RowCode = "" Then
                        If dgCount Mod 2 = 0 Then
                            punchesBiweek(dgCount).RowCode = "IN"
                        Else
                            punchesBiweek(dgCount).RowCode = "OUT"
                        End If
                    End If

                    Dim pInfos As System.Reflection.PropertyInfo() = punchesBiweek(dgCount).GetType().GetProperties()
                    For Each pInfo As System.Reflection.PropertyInfo In pInfos

                        ' Property names join the English weekday name with the pass number, for
                        ' example Tuesday2, Tuesday2_PunchID and Tuesday2_RefPunchTypeCD.
                        If pInfo.Name = theDate.DayOfWeek.ToString & count.ToString Then
                            pInfo.SetValue(punchesBiweek(dgCount), theDate, Nothing)
                        ElseIf pInfo.Name = theDate.DayOfWeek.ToString & count.ToString & "_PunchID" Then
                            pInfo.SetValue(punchesBiweek(dgCount), Convert.ToInt32(punchInGroup.Punch_ID.Value), Nothing)
                        ElseIf pInfo.Name = theDate.DayOfWeek.ToString & count.ToString & "_RefPunchTypeCD" Then
                            pInfo.SetValue(punchesBiweek(dgCount), punchInGroup.Ref_Punch_Type_CD.Substring(0, 1), Nothing)
                        End If

                    Next
                    dgCount += 1

                Next


            Next

            count += 1

        Next

        ' Labels gap rows left without a code, as in the weekly grid.
        punchesBiweek = FindMissingRowCodeBiweek(punchesBiweek)

        Return punchesBiweek

    End Function

    ''' <summary>
    ''' Totals hours by punch type across one or more Sunday-to-Saturday weeks. Punches are split by
    ''' the week number of their Sunday, and each week goes through getHourTotalsForOneWeek, which
    ''' splits REG above 40 hours into OVER. The weekly results are then merged per punch type, so
    ''' the 40-hour limit applies to each week separately. With no punches the result is Nothing.
    ''' </summary>
    Public Function getHourTotals(punches As PunchCollection) As HourTotalCollection

        Dim weekOfYears As New List(Of Integer)
        Dim weeksOfPunches As New List(Of PunchCollection)

        Dim objFormatInfo As Globalization.DateTimeFormatInfo = Globalization.DateTimeFormatInfo.CurrentInfo
        Dim objCalendar As Globalization.Calendar = objFormatInfo.Calendar

        For Each thePunch In punches

            Dim punchDT As Date = thePunch.Punch_DT

            'Did this year counter loop around if weekOfYear is 52 or 53 (because week number of next year loops around to 1 again)?
            Dim punchWeekDay As Date = punchDT.AddDays(0 - punchDT.DayOfWeek)
            Dim weekOfYr As Integer = objCalendar.GetWeekOfYear(punchWeekDay, objFormatInfo.CalendarWeekRule, DayOfWeek.Sunday)

            ' Week numbers are kept in the order first seen, and weeks are grouped by number
            ' alone.
            If Not weekOfYears.Contains(weekOfYr) Then
                weekOfYears.Add(weekOfYr)
            End If

        Next

        ' Each week's collection is rebuilt by a full scan that recomputes the same week number as
        ' above.
        For Each w As Integer In weekOfYears


            Dim week As New PunchCollection
            For Each thePunch In punches
                Dim punchDT As Date = thePunch.Punch_DT
                Dim punchWeekDay As Date = punchDT.AddDays(0 - punchDT.DayOfWeek)
                Dim weekOfYr As Integer = objCalendar.GetWeekOfYear(punchWeekDay, objFormatInfo.CalendarWeekRule, DayOfWeek.Sunday)

                If weekOfYr = w Then

                    week.Add(thePunch)

                End If
            Next
            weeksOfPunches.Add(week)

        Next

        ' Users are loaded once here and passed to each weekly call for the name lookup.
        Dim allusers As V_UserCollection = m_Datamanager.BoLov.GetUsersNoAll

        Dim hoursTotalsForOneWeek As New List(Of HourTotalCollection)
        For Each w As PunchCollection In weeksOfPunches
            hoursTotalsForOneWeek.Add(getHourTotalsForOneWeek(w, allusers))
        Next

        Dim hourTotals As HourTotalCollection
        ' A single week's result is returned as it is; several weeks are summed per punch type by
        ' combineHourTotalsLists.
        If hoursTotalsForOneWeek.Count > 1 Then
            hourTotals = combineHourTotalsLists(hoursTotalsForOneWeek)
        ElseIf hoursTotalsForOneWeek.Count = 1 Then
            hourTotals = hoursTotalsForOneWeek(0)
        Else
            hourTotals = Nothing
        End If

        Return hourTotals


    End Function

    ''' <summary>
    ''' Runs getHourTotals separately for each distinct UserID, in first-seen order, so each user's
    ''' weekly overtime is worked out from that user's punches only. The per-user rows are then
    ''' concatenated into one collection. The function has no declared return type, so callers
    ''' receive Object.
    ''' </summary>
    Public Function getHourTotalsPerUser(punches As PunchCollection)

        Dim users As New List(Of Integer)
        For Each punch In punches
            If Not users.Contains(Convert.ToInt32(punch.UserID)) Then
                users.Add(Convert.ToInt32(punch.UserID))
            End If
        Next

        Dim usersPunches As New List(Of PunchCollection)

        For Each user In users

            Dim userPunches As New PunchCollection(m_Datamanager)

            For Each punch In punches
                If punch.UserID = CDec(user) Then
                    userPunches.Add(punch)
                End If
            Next
            usersPunches.Add(userPunches)
        Next


        Dim hourTotals As New HourTotalCollection

        For Each up As PunchCollection In usersPunches

            Dim ptsPerWeek As HourTotalCollection = getHourTotals(up)
            If ptsPerWeek.Count > 0 Then
                For Each pT In ptsPerWeek
                    hourTotals.Add(pT)
                Next
            End If


        Next

        Return hourTotals

    End Function

    ''' <summary>
    ''' Produces one HourTotal for each type returned by GetRefPunchTypesNoAllNoOvertime for a
    ''' single user's week, plus an OVER row ahead of the REG row when REG passes 40 hours. Punches
    ''' are paired in collection order, and a type with no punches still yields a row with zero
    ''' hours. Only the first punch's UserID picks the user, so the collection must be non-empty and
    ''' belong to one user.
    ''' </summary>
    Private Function getHourTotalsForOneWeek(punches As PunchCollection, users As V_UserCollection)

        Dim hourTotals As New HourTotalCollection

        Dim maxHoursPerWeek As Integer = 40

        Dim inPunch As Boolean = False
        Dim punchInDate As Date = Nothing
        Dim hours As Decimal = 0
        Dim minutes As Integer = 0

        ' If no user in the list matches, the rows carry the fields of an empty V_User; if several
        ' match, the last one wins.
        Dim currentUser As New V_User
        For Each u As V_User In users
            If u.UserId = punches(0).UserID Then
                currentUser = u
            End If
        Next

        For Each punchType In m_Datamanager.BoLov.GetRefPunchTypesNoAllNoOvertime
            Dim start As Date


            ' Totals, the open-IN flag and the date bounds reset for each punch type. A type with
            ' no punches keeps the sentinel dates as its StartDate and EndDate.
            hours = 0
            minutes = 0
            inPunch = False
            start = "1/1/2200"

            Dim endOfPunchType As DateTime = "1/1/2000"

            For Each punch As Punch In punches

                'relationship between each punchType and punches
                If punch.Ref_Punch_Type_CD = punchType.Ref_Punch_Type_CD Then

                    ' A second IN before an OUT replaces the stored IN time, so the span is
                    ' measured from the later IN.
                    If punch.Ref_Punch_CD = "IN" Then
                        inPunch = True
                        punchInDate = punch.Punch_DT
                    Else

                        If inPunch Then

                            Dim punchOutDate As Date = punch.Punch_DT
                            ' hours keeps the exact span in seconds divided by 3600, while minutes
                            ' adds whole minutes per pair. Example: IN 08:00 and OUT 12:30 give
                            ' 16200 seconds, so hours 4.5 and minutes 270. A 90-second pair adds
                            ' 0.025 hours and 1 minute.
                            Dim dtDiff As Long = DateDiff(DateInterval.Second, punchInDate, punchOutDate)
                            hours = hours + (dtDiff / 3600)
                            minutes = minutes + dtDiff \ 60
                            inPunch = False

                        Else

                            ' An OUT with no open IN is credited from midnight of its own day.
                            ' Example: an OUT at 06:15 with no IN adds 22500 seconds, which is
                            ' 6.25 hours and 375 minutes.
                            Dim punchOutDate As Date = punch.Punch_DT
                            Dim pOutDateOnly As Date = punchOutDate.Date
                            Dim dtDiff As Long = DateDiff(DateInterval.Second, pOutDateOnly, punchOutDate)
                            hours = hours + (dtDiff / 3600)
                            minutes = minutes + dtDiff \ 60
                            inPunch = False

                        End If

                    End If

                    ' StartDate and EndDate become the earliest and latest punch of this type,
                    ' whether IN or OUT.
                    If punch.Punch_DT < start Then
                        start = punch.Punch_DT
                    End If

                    If punch.Punch_DT > endOfPunchType Then
                        endOfPunchType = punch.Punch_DT
                    End If

                End If

            Next

            Dim hourTotal As New HourTotal

            If punchType.Ref_Punch_Type_CD = "REG" Then
                ' Only REG is capped. Example: hours 45.25 and minutes 2715 give an OVER row with
                ' Hours 5.25, FullHours 5 and FullMinutes 2715 - 2400 - 300 = 15. REG is then set
                ' to exactly 40 hours and 2400 minutes. The OVER row gets no start or end date.
                If hours > maxHoursPerWeek Then
                    Dim otHourTotal As New HourTotal
                    otHourTotal.PunchType = "OVER"
                    otHourTotal.PunchTypeName = "Overtime"
                    otHourTotal.Hours = hours - maxHoursPerWeek
                    otHourTotal.FullHours = Math.Floor(hours - maxHoursPerWeek)
                    otHourTotal.FullMinutes = minutes - (maxHoursPerWeek * 60) - (otHourTotal.FullHours * 60)
                    otHourTotal.UserName = currentUser.UserName
                    otHourTotal.FullName = currentUser.Name
                    otHourTotal.UserAccountingId = currentUser.Accounting_Link_ID
                    otHourTotal.UserId = currentUser.UserId
                    hourTotals.Add(otHourTotal)

                    hours = maxHoursPerWeek
                    minutes = maxHoursPerWeek * 60

                End If
            End If

            hourTotal.Hours = hours

            ' FullHours is the whole hours, and FullMinutes is the leftover taken from the summed
            ' minutes rather than from hours. Example: 270 minutes with 4.5 hours gives 4 and 30.
            hourTotal.FullHours = Math.Floor(hours)
            hourTotal.FullMinutes = minutes - hourTotal.FullHours * 60


            hourTotal.PunchType = punchType.Ref_Punch_Type_CD
            hourTotal.PunchTypeName = punchType.Name_TX

            hourTotal.EndDate = endOfPunchType
            hourTotal.StartDate = start
            hourTotal.UserName = currentUser.UserName
            hourTotal.FullName = currentUser.Name
            hourTotal.UserId = currentUser.UserId
            hourTotal.UserAccountingId = currentUser.Accounting_Link_ID


            hourTotals.Add(hourTotal)

        Next

        Return hourTotals


    End Function

    ''' <summary>
    ''' Produces a row for each active user, punch type and calendar day whose hours are above zero,
    ''' over the span from the first to the last punch day. It then splits REG hours past 40 in each
    ''' Sunday-to-Saturday week into OVER rows. Rows come from the active-user list, so punches of
    ''' users not in that list are not counted.
    ''' </summary>
    Public Function getHourTotalsPerDayPerUser(punches As PunchCollection) As HourTotalCollection


        Dim inPunch As Boolean = False
        Dim punchInDate As Date = Nothing
        Dim hours As Decimal = 0
        Dim minutes As Integer = 0

        Dim hourTotals As New HourTotalCollection

        Dim allUsersNoAll As V_UserCollection = m_Datamanager.BoLov.GetActiveUsersNoAll

        ' The sentinels lie far in the future and the past so the first punch replaces them. An
        ' empty collection leaves startDate after endDate, so no day loop runs and the result is
        ' empty.
        Dim startDateOfPunches As DateTime = "1/1/2200"
        Dim startDate As DateTime = "1/1/2200"
        Dim endDate As DateTime = "1/1/2000"

        'Determine punch start and end dates
        For Each punch In punches
            If punch.Punch_DT < startDateOfPunches Then
                ' FormatDateTime with ShortDate drops the time, and assigning the text back to a
                ' DateTime gives midnight of that day, so the range covers whole days.
                startDateOfPunches = FormatDateTime(punch.Punch_DT, DateFormat.ShortDate)

            End If

            If punch.Punch_DT > endDate Then
                endDate = FormatDateTime(punch.Punch_DT, DateFormat.ShortDate)
            End If
        Next

        startDate = startDateOfPunches

        For Each u As V_User In allUsersNoAll
            For Each punchType In m_Datamanager.BoLov.GetRefPunchTypesNoAllNoOvertime
                inPunch = False

                ' Each iteration covers one day. startDate is rewound after each punch type, so
                ' every user and type scans the full day range again.
                Do Until startDate > endDate

                    hours = 0
                    minutes = 0

                    'relationship between each punchType and punches
                    For Each punch In punches
                        ' Matching is by calendar date. Pairing follows collection order, and
                        ' inPunch is cleared for each punch type but not between days. So an IN
                        ' before midnight followed by an OUT after midnight credits the whole span
                        ' to the OUT's day.
                        If punch.UserID = u.UserId And punch.Ref_Punch_Type_CD = punchType.Ref_Punch_Type_CD And FormatDateTime(punch.Punch_DT, DateFormat.ShortDate) = startDate Then

                            If punch.Ref_Punch_CD = "IN" Then
                                inPunch = True
                                punchInDate = punch.Punch_DT
                            Else

                                If inPunch Then

                                    Dim punchOutDate As Date = punch.Punch_DT
                                    Dim dtDiff As Long = DateDiff(DateInterval.Second, punchInDate, punchOutDate)
                                    hours = hours + (dtDiff / 3600)
                                    minutes = minutes + dtDiff \ 60
                                    inPunch = False

                                Else

                                    Dim punchOutDate As Date = punch.Punch_DT
                                    Dim pOutDateOnly As Date = punchOutDate.Date
                                    Dim dtDiff As Long = DateDiff(DateInterval.Second, pOutDateOnly, punchOutDate)
                                    hours = hours + (dtDiff / 3600)
                                    minutes = minutes + dtDiff \ 60
                                    inPunch = False

                                End If
                            End If

                        End If
                    Next

                    ' A day with no positive total produces no row, so a user with no punches adds
                    ' nothing.
                    If hours > 0 Then
                        Dim hourTotal As New HourTotal
                        hourTotal.Hours = hours

                        hourTotal.FullHours = Math.Floor(hours)
                        hourTotal.FullMinutes = minutes - hourTotal.FullHours * 60


                        hourTotal.PunchType = punchType.Ref_Punch_Type_CD
                        hourTotal.PunchTypeName = punchType.Name_TX

                        ' A daily row's start and end are the same midnight date; the weekly pass
                        ' below uses StartDate to find its week.
                        hourTotal.EndDate = startDate
                        hourTotal.StartDate = startDate
                        hourTotal.UserId = u.UserId
                        hourTotal.UserAccountingId = u.Accounting_Link_ID
                        hourTotal.UserName = u.UserName
                        hourTotal.FullName = u.Name


                        hourTotals.Add(hourTotal)

                    End If

                    startDate = startDate.AddDays(1)

                Loop

                startDate = startDateOfPunches

            Next
        Next

        startDate = startDateOfPunches


        'divides the days by weeks by sundays
        Dim sundaysList As New List(Of Integer)
        Dim objFormatInfo As Globalization.DateTimeFormatInfo = Globalization.DateTimeFormatInfo.CurrentInfo
        Dim objCalendar As Globalization.Calendar = objFormatInfo.Calendar

        ' Each week is listed by its Sunday; the first punch day stands for a week whose Sunday
        ' falls before the punch range.
        Do Until startDate > endDate

            'gets number of week based on sundays
            If startDate.DayOfWeek = DayOfWeek.Sunday OrElse startDate = startDateOfPunches Then

                ' Numbers use the culture's week rule with Sunday as the first day. Within a year,
                ' the days from one Sunday to the next Saturday share a number; the split at year
                ' end is handled in the matching below.
                sundaysList.Add(objCalendar.GetWeekOfYear(startDate, objFormatInfo.CalendarWeekRule, DayOfWeek.Sunday))

            End If

            startDate = startDate.AddDays(1)

        Loop

        Dim newHourTotals As New HourTotalCollection

        For Each u As V_User In allUsersNoAll

            Dim weekCheck As Integer = 0

            'gets hourtotals for week place

            For Each sunday In sundaysList

                ' Running REG totals restart for each user and each listed week. Rows of other
                ' types never count toward the 40 hours.
                hours = 0
                minutes = 0
                ' startCheck points at the previous entry of sundaysList, or at entry 0 on the
                ' first pass, where weekCheck 0 keeps it from being used.
                Dim startCheck As Integer = IIf(weekCheck - 1 < 0, 0, weekCheck - 1)

                For Each h As HourTotal In hourTotals

                    Dim wkOfYear As Integer = objCalendar.GetWeekOfYear(h.StartDate, objFormatInfo.CalendarWeekRule, DayOfWeek.Sunday)

                    ' For week 1, rows whose week number is higher than the previous Sunday's also
                    ' count, because the last days of December fall in the same Sunday-to-Saturday
                    ' week. Example: with sundaysList 51, 52, 1, days numbered 53 are counted with
                    ' week 1. When week 1 is the first listed, there is no previous Sunday and only
                    ' its own days count.
                    If h.PunchType = "REG" And (wkOfYear = sunday Or (sunday = 1 AndAlso weekCheck > 0 AndAlso wkOfYear > sundaysList(startCheck))) And h.UserId = u.UserId Then

                        ' Rows are visited in build order (user, then punch type, then day), so
                        ' within a week the hours build up day by day and overtime lands on the
                        ' day the running total passes 40.
                        hours = hours + h.Hours
                        minutes += h.FullMinutes + (h.FullHours * 60)

                        ' Example: REG of 10 hours on each of Monday to Thursday, then 8 on
                        ' Friday, reaches 48 on Friday. theHours is 8 and theMinutes is 480, so an
                        ' OVER row of 8 hours 0 minutes is dated Friday, and Friday's REG row
                        ' drops to 0 hours 0 minutes. Once the total sits at 40, every later REG
                        ' day of that week moves entirely to OVER.
                        If hours > 40 Then

                            Dim otHourTotal As New HourTotal
                            otHourTotal.PunchType = "OVER"
                            otHourTotal.PunchTypeName = "Overtime"
                            Dim theHours As Decimal = 0
                            theHours = hours - 40
                            otHourTotal.Hours = theHours


                            hours = 40

                            Dim theMinutes As Decimal = 0
                            theMinutes = minutes - 2400

                            otHourTotal.FullHours = Math.Floor(otHourTotal.Hours)
                            otHourTotal.FullMinutes = minutes - 2400 - (otHourTotal.FullHours * 60)
                            minutes = 2400

                            otHourTotal.UserId = h.UserId
                            otHourTotal.UserAccountingId = h.UserAccountingId
                            otHourTotal.StartDate = h.StartDate
                            otHourTotal.EndDate = h.EndDate
                            otHourTotal.UserName = u.UserName
                            otHourTotal.FullName = u.Name

                            h.Hours = h.Hours - theHours
                            ' The REG row's minutes are reduced by the minutes moved over before
                            ' FullHours is recomputed from the reduced Hours. The order matters,
                            ' because the old FullHours is part of this expression.
                            h.FullMinutes = (h.FullHours * 60) + h.FullMinutes - theMinutes - (Math.Floor(h.Hours) * 60)
                            h.FullHours = Math.Floor(h.Hours)

                            ' OVER rows are collected separately and appended after all daily
                            ' rows. The adjusted REG rows stay in place even when reduced to zero.
                            newHourTotals.Add(otHourTotal)
                        End If
                    End If

                Next

                weekCheck += 1

            Next

        Next

        If newHourTotals.Count > 0 Then


            For Each ht In newHourTotals
                hourTotals.Add(ht)
            Next

        End If

        Return hourTotals

    End Function


    ''' <summary>
    ''' Gives each row without a RowCode the opposite of the row above it, treating the position
    ''' before the first row as OUT. The collection is relabelled in place and the same instance is
    ''' returned. Example: codes IN, OUT, blank, OUT become IN, OUT, IN, OUT.
    ''' </summary>
    Private Function FindMissingRowCodesWeek(punches As PunchesWeekCollection) As PunchesWeekCollection

        Dim lastCode As String = "OUT"

        For Each w As PunchesWeek In punches

            If w.RowCode = "" Then

                If lastCode = "OUT" Then
                    w.RowCode = "IN"
                Else
                    w.RowCode = "OUT"
                End If

            End If

            lastCode = w.RowCode

        Next

        Return punches

    End Function

    ''' <summary>
    ''' Same labelling for the two-week grid rows.
    ''' </summary>
    Private Function FindMissingRowCodeBiweek(punches As PunchesBiweekCollection) As PunchesBiweekCollection

        Dim lastCode As String = "OUT"

        For Each w As PunchesBiweek In punches

            If w.RowCode = "" Then

                If lastCode = "OUT" Then
                    w.RowCode = "IN"
                Else
                    w.RowCode = "OUT"
                End If

            End If

            lastCode = w.RowCode

        Next

        Return punches

    End Function

    ''' <summary>
    ''' Returns a new list in reverse order when there are at least two items; with zero or one
    ''' item, the original list instance itself is returned.
    ''' </summary>
    Private Function reverseTimeObjectList(tList As BindingListView(Of TimeObject)) As BindingListView(Of TimeObject)

        Dim listCount As Integer = tList.Count
        Dim sortedList As New BindingListView(Of TimeObject)

        If listCount > 1 Then

            For i = (listCount - 1) To 0 Step -1
                sortedList.Add(tList(i))
            Next

            Return sortedList
        Else
            Return tList
        End If

    End Function

    ''' <summary>
    ''' Returns the current UTC time reported by the data service rather than the local clock. The
    ''' client is closed in Finally even if the call throws.
    ''' </summary>
    Function getServerUTCDate() As Date

        Dim _dataService = m_Datamanager.DataService

        Dim serverTime As Date
        Try
            serverTime = _dataService.GetCurrentUTCDateTime(m_Datamanager.UserAuth)
        Finally
            _dataService.Close()
        End Try

        Return serverTime

    End Function

    ''' <summary>
    ''' Deactivates selected punch
    ''' </summary>
    Public Function DeactivatePunch(ByVal PunchID As Integer, ByVal ApprovedYn As String) As Integer

        ' Loads the punch by id without the active filter, so an already inactive punch is found
        ' too.
        Dim punches As New PunchCollection(m_Datamanager)
        punches.Query.SetWhere_Punch_ID_Equals(PunchID)
        punches.LoadDataUsingQuery()

        If punches.Count > 0 Then
            'Admin user is removing this punch so mark it as inactive
            If ApprovedYn = "Y" Then
                ' Approving both deactivates the punch and clears the pending flag.
                ' GetPunchesToApprove filters on Activ_YN = Y, so a deactivated punch no longer
                ' appears there.
                punches(0).Pending_Deactivate_YN = "N"
                punches(0).Activ_YN = "N"
            Else
                'Mark this punch as pending approval to be deactivated
                punches(0).Pending_Deactivate_YN = "Y"
            End If
        End If

        ' Update runs even when no punch was found. The return value is the punch id when one was
        ' loaded, and 0 otherwise.
        punches.Update()

        Return If(punches.Count > 0, Convert.ToInt32(punches(0).Punch_ID.Value), 0)

    End Function

    ''' <summary>
    ''' REG shorthand used by SubmitBasicPunch.
    ''' </summary>
    Public Function GetInOutStatus(ByVal userId As Integer, ByVal longShiftHours As Decimal, ByVal ignoreLongShiftHours As Boolean) As String
        Return GetInOutStatus(userId, "REG", longShiftHours, ignoreLongShiftHours)
    End Function

    ''' <summary>
    ''' Returns the direction of the user's latest active, approved punch of the given type within
    ''' the last seven days. It returns OUT when there is no such punch, when its code is empty, or,
    ''' unless ignoreLongShiftHours is set, when it is older than longShiftHours. Example:
    ''' longShiftHours 16 and a last IN 20 hours ago give OUT, so the next submitted punch is
    ''' another IN. Unapproved punches are not considered.
    ''' </summary>
    Public Function GetInOutStatus(ByVal userId As Integer, ByVal punchType As String, ByVal longShiftHours As Decimal, ByVal ignoreLongShiftHours As Boolean) As String

        ' Descending order makes index 0 the latest punch, and the range ends at the current time.
        Dim lastPunchArray As PunchCollection = GetPunches(0, userId, 0, Date.Now.AddDays(-7), Date.Now, True, True, " Punch_DT desc ", punchType)

        Dim lastDate As Date
        If lastPunchArray.Count > 0 Then

            If lastPunchArray(0).Ref_Punch_CD <> "" Then

                If Not ignoreLongShiftHours Then

                    lastDate = Date.Now.AddHours(longShiftHours * -1)

                    If lastPunchArray(0).Punch_DT < lastDate Then
                        Return "OUT"
                    Else
                        Return lastPunchArray(0).Ref_Punch_CD
                    End If

                Else
                    Return lastPunchArray(0).Ref_Punch_CD
                End If

            Else
                Return "OUT"
            End If

        Else
            Return "OUT"
        End If

    End Function

    ''' <summary>
    ''' Accepts only punches from a single calendar date. A punch without a date counts as a
    ''' separate value, so mixing dated and undated punches also throws. The hours come from
    ''' CountTotalHoursWorked.
    ''' </summary>
    Public Function GetHoursWorkedForDay(ByVal punches As PunchCollection) As Single

        'All punches must be from the same day
        If punches.Select(Function(p) p.Punch_DT?.Date).Distinct.Count > 1 Then
            Throw New ArgumentException("Punch collection has punches from multiple days.", "punches")
        End If

        Return CountTotalHoursWorked(punches)

    End Function

    ''' <summary>
    ''' Checks IN/OUT pairing separately for each combination of user and punch type, walking that
    ''' group's punches in date order. An IN while an IN is open gives Missing Out Punch, and an OUT
    ''' with nothing open gives Missing In Punch. An IN still open after the last punch is reported
    ''' only once it is older than the LongShiftHours setting. Error ids restart at 1 for each
    ''' group.
    ''' </summary>
    Public Function DetermineTimePunchErrors(punches As PunchCollection) As PunchErrorCollection

        Dim usersNoAll As V_UserCollection = m_Datamanager.BoLov.GetActiveUsersNoAll
        Dim refPunchTypesNoAll As RefPunchTypeCollection = m_Datamanager.BoLov.GetRefPunchTypesNoAllNoOvertime

        Dim punchErrors As New PunchErrorCollection

        Dim prevPunchDt As Date

        ' Convert.ToInt32 rounds the setting to a whole number, with halves going to even, so 12.5
        ' becomes 12.
        Dim longShiftHours = System.Convert.ToInt32(m_Datamanager.Settings.LongShiftHours)

        'Sort the punches by date
        Dim sortedPunches As List(Of Punch) = (From p In punches Order By p.Punch_DT).ToList()

        Dim punchErrorString As New Text.StringBuilder

        'Group punches into groups by UserID and Ref_Punch_Type_CD
        Dim punchGroups = From p In sortedPunches
                          Group p By p.UserID, p.Ref_Punch_Type_CD Into Group
                          Select UserID, Ref_Punch_Type_CD, GroupPunches = Group

        'For each group for each type for each user
        For Each g In punchGroups

            ' State for one group: whether an IN is open, plus the open IN's time, id and user,
            ' which the end-of-group check reads.
            Dim lastPunchId As Integer = 0
            Dim errorId As Integer = 1
            Dim currentInOpen As Boolean = False
            Dim currentInDt As Date
            Dim currentUserId As Integer

            For Each p In g.GroupPunches

                If p.Ref_Punch_CD = "IN" Then

                    'If there is an In but no justout or outopen then record error
                    If Not currentInOpen Then
                        currentInOpen = True
                        currentInDt = p.Punch_DT.Value
                        lastPunchId = p.Punch_ID.Value
                        currentUserId = p.UserID.Value

                    Else
                        'Current in already has IN and out has not been punched => ERROR

                        punchErrors.Add(getNewTimeError(errorId, "Missing Out Punch", p.Punch_ID.Value, prevPunchDt, currentUserId, "IN", usersNoAll))
                        ' The error just added carries the id of the second IN but the time of the
                        ' punch before it. The first IN stays open, and its time is what the
                        ' end-of-group check compares.
                        errorId += 1
                    End If

                Else

                    If currentInOpen Then 'We are in between an in and an out
                        currentInOpen = False ' We are no longer in an in now that we punched an out
                        ' The id counter also advances on a successful pair, so error ids within a
                        ' group can skip numbers.
                        errorId += 1
                        lastPunchId = 0
                        currentInDt = Nothing
                        currentUserId = Nothing

                    Else 'we are currently out i.e. are in the current group and not in a pair of punches => ERROR 
                        punchErrors.Add(getNewTimeError(errorId, "Missing In Punch", p.Punch_ID.Value, p.Punch_DT.Value, p.UserID.Value, p.Ref_Punch_CD, usersNoAll))
                        errorId += 1
                    End If

                End If

                ' When the double-IN error reads prevPunchDt, it always holds the previous punch
                ' of this group, because an open IN means at least one earlier punch in the group.
                prevPunchDt = p.Punch_DT.Value

            Next

            'If in open after running through all the punches then we need to check if the punch was within the long shift hours
            If currentInOpen Then
                ' Example: with LongShiftHours 12, an IN from 5 hours ago is treated as a shift in
                ' progress and not reported, while one from 14 hours ago is reported.
                If currentInDt < Date.Now.AddHours(-longShiftHours) Then
                    'The in current still open and the time has passed so consider this an error.
                    punchErrors.Add(getNewTimeError(errorId, "Missing Out Punch", lastPunchId, currentInDt, currentUserId, "IN", usersNoAll))
                    errorId += 1
                End If
            End If

            ' Clearing the state makes the next group start with no IN open.
            currentInOpen = False
            currentInDt = Nothing
            lastPunchId = 0
            currentUserId = Nothing

        Next

        Return punchErrors

    End Function

    ''' <summary>
    ''' Runs the pairing check for one user. For each type from GetRefPunchTypesNoAllNoOvertime, the
    ''' whole collection is walked in date order, considering only that user's punches of that type,
    ''' with the same error rules as DetermineTimePunchErrors. Unlike that method, error ids keep
    ''' counting across types, and punch types missing from the lookup list are not checked.
    ''' </summary>
    Public Function DetermineTimePunchErrorsSingleUser(punches As PunchCollection, userID As Integer) As PunchErrorCollection

        Dim usersNoAll As V_UserCollection = m_Datamanager.BoLov.GetActiveUsersNoAll
        Dim refPunchTypesNoAll As RefPunchTypeCollection = m_Datamanager.BoLov.GetRefPunchTypesNoAllNoOvertime

        Dim punchErrors As New PunchErrorCollection

        Dim currentInOpen As Boolean = False
        Dim lastPunchId As Integer = 0
        Dim errorId As Integer = 1
        Dim currentInDt As Date
        Dim prevPunchDt As Date
        Dim currentUserId As Integer

        For Each pt In refPunchTypesNoAll

            ' The collection is re-sorted for every punch type, and punches of other users and
            ' types are skipped by the test below.
            For Each punch In (From p In punches Order By p.Punch_DT)

                If punch.UserID = userID And punch.Ref_Punch_Type_CD = pt.Ref_Punch_Type_CD Then

                    If punch.Ref_Punch_CD = "IN" Then

                        'If there is an In but no justout or outopen then record error
                        If Not currentInOpen Then
                            currentInOpen = True
                            currentInDt = punch.Punch_DT.Value
                            lastPunchId = punch.Punch_ID
                            currentUserId = punch.UserID

                        Else
                            'Current in already has IN and out has not been punched => ERROR

                            punchErrors.Add(getNewTimeError(errorId, "Missing Out Punch", punch.Punch_ID, prevPunchDt, currentUserId, "IN", usersNoAll))
                            errorId += 1
                        End If

                    Else

                        If currentInOpen Then 'We are in between an in and an out
                            currentInOpen = False ' We are no longer in an in now that we punched an out
                            errorId += 1
                            lastPunchId = 0
                            currentInDt = Nothing
                            currentUserId = Nothing

                        Else 'we are currently out i.e. are in the current group and not in a pair of punches => ERROR 
                            punchErrors.Add(getNewTimeError(errorId, "Missing In Punch", punch.Punch_ID, punch.Punch_DT.Value, punch.UserID, punch.Ref_Punch_CD, usersNoAll))
                            errorId += 1
                        End If

                    End If

                End If

                prevPunchDt = punch.Punch_DT.Value
            Next

            'If in open after running through all the punches then we need to check if the punch was within the long shift hours
            If currentInOpen Then
                ' Same long-shift rule as in DetermineTimePunchErrors; the setting is read only
                ' when an IN is still open.
                Dim longShiftHours = System.Convert.ToInt32(m_Datamanager.Settings.LongShiftHours)
                If currentInDt < Date.Now.AddHours(-longShiftHours) Then
                    'The in current still open and the time has passed so consider this an error.
                    punchErrors.Add(getNewTimeError(errorId, "Missing Out Punch", lastPunchId, currentInDt, currentUserId, "IN", usersNoAll))
                    errorId += 1
                End If

            End If

            currentInOpen = False
            currentInDt = Nothing
            lastPunchId = 0
            currentUserId = Nothing

        Next

        If currentInOpen Then
            Dim longShiftHours = System.Convert.ToInt32(m_Datamanager.Settings.LongShiftHours)
            If currentInDt < Date.Now.AddHours(-longShiftHours) Then
                'The in current still open and the time has passed so consider this an error.
                punchErrors.Add(getNewTimeError(errorId, "Missing Out Punch", lastPunchId, currentInDt, currentUserId, "IN", usersNoAll))
                errorId += 1
            End If

        End If

        currentInOpen = False
        currentInDt = Nothing
        lastPunchId = 0
        currentUserId = Nothing

        Return punchErrors

    End Function

    ''' <summary>
    ''' Loads the active punches in the period for all users, approved or not, in ascending time,
    ''' and checks them with DetermineTimePunchErrors, which re-sorts them itself.
    ''' </summary>
    Public Function DetermineTimePunchErrorsForAllUsers(periodStartDate As DateTime, periodEndDate As DateTime) As PunchErrorCollection

        'Get punches for this period
        Dim punches As PunchCollection = GetPunches(startDate:=periodStartDate, endDate:=periodEndDate, orderBy:=" Punch_DT asc ")

        Return DetermineTimePunchErrors(punches)

    End Function


    ''' <summary>
    ''' Builds a PunchError and fills the username and full name from the supplied user list. A user
    ''' missing from the list, such as one not returned as active, gets empty names; if several
    ''' entries match, the last one is used.
    ''' </summary>
    Private Function getNewTimeError(id As Integer, Message As String, punchId As Integer, punchDate As Date, userId As Integer, refPunchCd As String, usersNoAll As V_UserCollection) As PunchError

        'Get user info
        Dim mUsername As String = ""
        Dim mName As String = ""
        For Each u As V_User In usersNoAll
            If u.UserId = userId Then
                mUsername = u.UserName
                mName = u.Name
            End If
        Next

        Return New PunchError(id, Message, punchId, punchDate, userId, mUsername, mName, refPunchCd)

    End Function

    ''' <summary>
    ''' Returns the active punches in the date range that are unapproved or pending deactivation,
    ''' optionally for one user. Each is wrapped as a PunchError with an empty message, numbered
    ''' from 1. The active-user list for names is loaded only when at least one punch matches.
    ''' </summary>
    Public Function GetPunchesToApprove(startDate As Date, endDate As Date, Optional userId As Integer = 0) As PunchErrorCollection

        Dim punches As New PunchCollection(m_Datamanager)

        punches.Query.SetWhere_Activ_YN_Equals("Y")
        punches.Query.SetWhere_Approved_Is_N_Or_Pending_Deactivate()
        punches.Query.SetWhere_Punch_DT_Range(startDate, endDate)

        If userId > 0 Then
            punches.Query.SetWhere_UserID_Equals(userId)
        End If

        punches.LoadDataUsingQuery()

        Dim toApproveList As New PunchErrorCollection

        'Need usernames for front end
        If punches.Count > 0 Then
            Dim usersNoAll As V_UserCollection = m_Datamanager.BoLov.GetActiveUsersNoAll
            Dim pErrorId As Integer = 1

            For Each theP As Punch In punches

                Dim username As String = ""
                Dim fullname As String = ""

                For Each u As V_User In usersNoAll

                    If u.UserId = theP.UserID Then
                        username = u.UserName
                        fullname = u.Name
                    End If

                Next

                Dim newPunchError As New PunchError(pErrorId, "", theP.Punch_ID, theP.Punch_DT, theP.UserID, username, fullname, theP.Ref_Punch_CD)
                toApproveList.Add(newPunchError)
                pErrorId += 1

            Next

        End If

        Return toApproveList

    End Function

    ''' <summary>
    ''' Sums paired hours over all active punches of the time period, approved or not, treating
    ''' every user and punch type as one ascending sequence. It returns 0 when there are none. A
    ''' timePeriodId of 0 adds no period filter.
    ''' </summary>
    Function GetTotalHoursWorked(timePeriodId As Integer) As Decimal

        Dim punches As PunchCollection = GetPunches(timePeriodId:=timePeriodId, orderBy:=" Punch_DT asc ")

        Dim result As Decimal = 0

        If punches.Count > 0 Then
            result = CountTotalHoursWorked(punches)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Employee total hours worked for a time period
    ''' </summary>
    ''' <param name="startDate">Start date of a time period</param>
    ''' <param name="endDate">End date of a time period</param>
    ''' <param name="userId">Employee user Id</param>
    ''' <returns>Total hours worked for a period of time</returns>
    Function GetTotalHoursWorked(startDate As Date, endDate As Date, userId As Integer) As Decimal

        ' A userId of 0 adds no user filter, so the total then covers every user's punches as one
        ' IN/OUT sequence.
        Dim punches As PunchCollection = GetPunches(userId:=userId, startDate:=startDate, endDate:=endDate, orderBy:=" Punch_DT asc ")

        Dim result As Decimal = 0

        If punches.Count > 0 Then
            result = CountTotalHoursWorked(punches)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Pairs punches in time order regardless of user or type. The first IN opens a span, later INs
    ''' while it is open are ignored, and the next non-IN punch closes it. An OUT with nothing open
    ''' adds nothing, and an IN still open at the end is not counted. Example: IN 09:00, IN 09:05,
    ''' OUT 17:00 gives 8 hours.
    ''' </summary>
    Function CountTotalHoursWorked(punches As PunchCollection) As Single

        Dim punchIn As Boolean = False
        Dim punchInDt As Date

        Dim hoursWorked As Single = 0

        For Each p As Punch In (From pNext In punches Order By pNext.Punch_DT)

            ' A punch without a date sorts first and is read here as Date's default value.
            Dim thisDate As Date = p.Punch_DT.GetValueOrDefault()

            ' The direction test trims and ignores case. Ref_Punch_CD must not be Nothing, because
            ' Trim is called on it.
            If p.Ref_Punch_CD.Trim().Equals("IN", StringComparison.OrdinalIgnoreCase) Then
                If Not punchIn Then
                    punchInDt = thisDate
                    punchIn = True
                End If
            Else
                If punchIn Then

                    Dim dtDiff As Long = DateDiff(DateInterval.Second, punchInDt, thisDate)
                    hoursWorked = hoursWorked + (dtDiff / 3600)

                    punchIn = False
                End If
            End If

        Next

        Return hoursWorked

    End Function

    ''' <summary>
    ''' Passes userIds, refPunchType, hours and startDateTime to the service's AddPunches, together
    ''' with this machine's name and IPv4 address and the logged-in user's id. The client is closed
    ''' in Finally.
    ''' </summary>
    Sub AddHours(ByVal startDateTime As DateTime, ByVal hours As Decimal, ByVal userIds() As Integer, ByVal refPunchType As String)

        Dim dataService As PosBeServiceClient = m_Datamanager.DataService

        Dim systemsHelper As New SystemsHelper

        Try
            dataService.AddPunches(userIds, refPunchType, hours, startDateTime, systemsHelper.GetComputerName, systemsHelper.GetIPv4Address, m_Datamanager.UserInfo.UserId, m_Datamanager.UserAuth)
        Finally
            dataService.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the service's time period id for inDate. A Return inside Try still runs Finally, so
    ''' the client is closed after the value is obtained.
    ''' </summary>
    Function GetTimePeriodId(ByVal inDate As DateTime) As Integer

        Dim dataService As PosBeServiceClient = m_Datamanager.DataService
        Try
            Return dataService.spGetTimePeriod(inDate, m_Datamanager.UserAuth)
        Finally
            dataService.Close()
        End Try

    End Function

    ''' <summary>
    ''' Merges weekly totals by PunchType alone. The first HourTotal seen for a type is kept as the
    ''' result object and later ones are added into it, so the first week's objects are modified and
    ''' keep their own dates and user fields. Minutes above 60 carry one hour. Example: 4 h 50 min
    ''' plus 3 h 20 min gives 7 h 70 min, then 8 h 10 min.
    ''' </summary>
    Private Function combineHourTotalsLists(ByVal hoursTotalLists As List(Of HourTotalCollection)) As HourTotalCollection

        Dim newHourTotalResult As New HourTotalCollection

        For Each hTotals In hoursTotalLists

            For Each newHT In hTotals

                Dim theHT As HourTotal = newHourTotalResult.FirstOrDefault(Function(x) x.PunchType = newHT.PunchType)

                If theHT IsNot Nothing Then
                    theHT.Hours = theHT.Hours + newHT.Hours
                    theHT.FullMinutes += newHT.FullMinutes
                    theHT.FullHours += newHT.FullHours

                    If theHT.FullMinutes > 60 Then
                        theHT.FullMinutes -= 60
                        theHT.FullHours += 1
                    End If

                Else
                    theHT = newHT
                    newHourTotalResult.Add(theHT)
                End If

            Next

        Next

        Return newHourTotalResult

    End Function

    ''' <summary>
    ''' Reverses the direction of the given punches. It first deactivates each one and saves, then
    ''' adds one new active, approved punch per original. Each new punch has the opposite code (IN
    ''' becomes OUT, anything else becomes IN), the same time, type, user and period, and
    ''' Change_From_ID set to the original. The deactivation and the additions are saved by separate
    ''' Update calls.
    ''' </summary>
    Public Sub FlipInOut(ByVal punches As PunchCollection)

        ' Deactivate current punch
        For Each punch In punches
            punch.Activ_YN = "N"
        Next

        punches.Update()


        ' Add punch for next

        Dim systemsHelper As New SystemsHelper

        ' Flip current status of punch type select to add as the next punch. 
        Dim nextPunches As New PunchCollection(m_Datamanager)
        For Each punch As Punch In punches
            Dim newPunch As Punch = nextPunches.NewPunch
            newPunch.Activ_YN = "Y"
            newPunch.Approved_YN = "Y"
            ' Change_From_ID records which deactivated punch this one replaces.
            newPunch.Change_From_ID = punch.Punch_ID
            newPunch.Ref_Punch_Type_CD = punch.Ref_Punch_Type_CD
            newPunch.Punch_DT = punch.Punch_DT
            newPunch.time_period_id = punch.time_period_id
            newPunch.UserID = punch.UserID
            newPunch.Pending_Deactivate_YN = "N"
            newPunch.Client_Address_TX = systemsHelper.GetIPv4Address()
            newPunch.Client_TX = systemsHelper.GetComputerName()
            ' Modification stamps use this machine's local and UTC clocks, not the server's.
            newPunch.Mod_Client_DT = Date.Now
            newPunch.Mod_UTC_DT = Date.UtcNow
            If punch.Ref_Punch_CD = "IN" Then
                newPunch.Ref_Punch_CD = "OUT"
            Else
                newPunch.Ref_Punch_CD = "IN"
            End If
        Next

        nextPunches.Update()

    End Sub

End Class
