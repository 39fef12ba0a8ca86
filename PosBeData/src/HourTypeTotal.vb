''' <summary>
''' Holds one user's identifiers and names together with hour totals split by type, as plain
''' auto-properties with no logic of their own.
''' </summary>
Public Class HourTypeTotal
    Public Property UserId As Integer
    Public Property UserNum As String
    Public Property UserAccountingId As String
    Public Property UserName As String
    Public Property FullName As String
    Public Property RegularHours As Decimal
    Public Property OvertimeHours As Decimal
    Public Property VacationHours As Decimal
    Public Property SickHours As Decimal
    Public Property PaidTimeOffHours As Decimal
    Public Property HolidayHours As Decimal
    Public Property OtherHours As Decimal
End Class
