''' <summary>
''' Row shapes for punch grids: PunchesBiweek covers fourteen days across two Sunday-to-Saturday
''' weeks, and PunchesWeek covers seven days for a single week. Each day has three parallel
''' properties joined by the same day prefix: a nullable punch date, an integer punch ID and a punch
''' type code. NotApproved, IsError, ErrorText and RowCode have no day prefix, so they apply to the
''' row as a whole.
''' </summary>
Public Class PunchesBiweek

    ''' <summary>
    ''' Suffix 1 marks the first week and 2 the second, so Sunday2 is the eighth day of the
    ''' fortnight; Nothing leaves that day without a date.
    ''' </summary>
    Public Property Sunday1 As Date?
    Public Property Monday1 As Date?
    Public Property Tuesday1 As Date?
    Public Property Wednesday1 As Date?
    Public Property Thursday1 As Date?
    Public Property Friday1 As Date?
    Public Property Saturday1 As Date?
    Public Property Sunday2 As Date?
    Public Property Monday2 As Date?
    Public Property Tuesday2 As Date?
    Public Property Wednesday2 As Date?
    Public Property Thursday2 As Date?
    Public Property Friday2 As Date?
    Public Property Saturday2 As Date?

    Public Property NotApproved As Boolean
    Public Property IsError As Boolean
    Public Property ErrorText As String
    'Data
    Public Property RowCode As String

    ''' <summary>
    ''' Each ID goes with the date property that has the same prefix. An unset ID reads as zero
    ''' rather than Nothing, so it cannot show an empty day the way the nullable date can.
    ''' </summary>
    Public Property Sunday1_PunchID As Integer
    Public Property Monday1_PunchID As Integer
    Public Property Tuesday1_PunchID As Integer
    Public Property Wednesday1_PunchID As Integer
    Public Property Thursday1_PunchID As Integer
    Public Property Friday1_PunchID As Integer
    Public Property Saturday1_PunchID As Integer
    Public Property Sunday2_PunchID As Integer
    Public Property Monday2_PunchID As Integer
    Public Property Tuesday2_PunchID As Integer
    Public Property Wednesday2_PunchID As Integer
    Public Property Thursday2_PunchID As Integer
    Public Property Friday2_PunchID As Integer
    Public Property Saturday2_PunchID As Integer

    ''' <summary>
    ''' Each type code goes with the same-prefixed date and ID, and stays Nothing until assigned.
    ''' </summary>
    Public Property Sunday1_RefPunchTypeCD As String
    Public Property Monday1_RefPunchTypeCD As String
    Public Property Tuesday1_RefPunchTypeCD As String
    Public Property Wednesday1_RefPunchTypeCD As String
    Public Property Thursday1_RefPunchTypeCD As String
    Public Property Friday1_RefPunchTypeCD As String
    Public Property Saturday1_RefPunchTypeCD As String
    Public Property Sunday2_RefPunchTypeCD As String
    Public Property Monday2_RefPunchTypeCD As String
    Public Property Tuesday2_RefPunchTypeCD As String
    Public Property Wednesday2_RefPunchTypeCD As String
    Public Property Thursday2_RefPunchTypeCD As String
    Public Property Friday2_RefPunchTypeCD As String
    Public Property Saturday2_RefPunchTypeCD As String

End Class


''' <summary>
''' Same per-day layout for a single week, so the day names carry no 1 or 2 suffix.
''' </summary>
Public Class PunchesWeek
    Public Property Sunday As Date?
    Public Property Monday As Date?
    Public Property Tuesday As Date?
    Public Property Wednesday As Date?
    Public Property Thursday As Date?
    Public Property Friday As Date?
    Public Property Saturday As Date?

    Public Property Sunday_PunchID As Integer
    Public Property Monday_PunchID As Integer
    Public Property Tuesday_PunchID As Integer
    Public Property Wednesday_PunchID As Integer
    Public Property Thursday_PunchID As Integer
    Public Property Friday_PunchID As Integer
    Public Property Saturday_PunchID As Integer

    Public Property Sunday_RefPunchTypeCD As String
    Public Property Monday_RefPunchTypeCD As String
    Public Property Tuesday_RefPunchTypeCD As String
    Public Property Wednesday_RefPunchTypeCD As String
    Public Property Thursday_RefPunchTypeCD As String
    Public Property Friday_RefPunchTypeCD As String
    Public Property Saturday_RefPunchTypeCD As String

    ''' <summary>
    ''' Both flags default to False, so a new row counts as approved and error-free until they are
    ''' set.
    ''' </summary>
    Public Property NotApproved As Boolean
    Public Property IsError As Boolean
    Public Property ErrorText As String
    'Data
    Public Property RowCode As String
End Class
