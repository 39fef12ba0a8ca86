''' <summary>
''' One pay period offered by TimeClockHelper.getTimePeriodList: the text shown for it, its value,
''' its position in the list and its first and last day. Nothing checks that StartDate is not after
''' EndDate.
''' </summary>
Public Class TimeObject
    Public Property Text As String
    Public Property Value As String
    Public Property ID As Integer
    Public Property StartDate As Date
    Public Property EndDate As Date

    Public Sub New(ByVal nText As String, ByVal nValue As String, ByVal nID As Integer, ByVal nStartDate As Date, ByVal nEndDate As Date)
        Text = nText
        Value = nValue
        ID = nID
        StartDate = nStartDate
        EndDate = nEndDate
    End Sub
End Class
