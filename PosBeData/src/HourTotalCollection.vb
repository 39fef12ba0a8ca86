' Declares three binding-list collection types for biweekly punches, hour totals and weekly
' punches, adding no members.
Option Strict On
Imports GalriVik
Public Class PunchesBiweekCollection
    Inherits BindingListView(Of PunchesBiweek)

End Class

Public Class HourTotalCollection
    Inherits BindingListView(Of HourTotal)

End Class

Public Class PunchesWeekCollection
    Inherits BindingListView(Of PunchesWeek)

End Class
