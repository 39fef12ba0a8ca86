''' <summary>
''' Holds a list of hourly sales records and turns each record's Hour value into a display label
''' through HourString.
''' </summary>
Public Class HourlySales
    Public Sub New()
        ' Starting with an empty list lets callers add sales without a Nothing check, though the
        ' setter can still replace it with Nothing.
        Sales = New List(Of HourlySale)
    End Sub

    Private _Sales As List(Of HourlySale)
    Public Property Sales() As List(Of HourlySale)
        Get
            Return _Sales
        End Get
        Set(ByVal value As List(Of HourlySale))
            _Sales = value
        End Set
    End Property
End Class

Public Class HourlySale
    Public Sub New()
    End Sub
    Public Property Hour As Integer
    Public Property Sales As Decimal
    Public Property TransCount As Decimal
    ''' <summary>
    ''' Hour is not range-checked, so values no branch names go through the arithmetic: 24 gives "12
    ''' PM - 13 PM" and -1 gives "-1 AM - 0 AM".
    ''' </summary>
    Public ReadOnly Property HourString() As String
        Get
            Dim result As String = String.Empty
            ' Hours 25 and 26 give labels of one space and two spaces.
            If Hour = 25 Then
                result = " "
            ElseIf Hour = 26 Then
                result = "  "
            ElseIf Hour = 0 Then
                result = "12 AM - 1 AM"
            ElseIf Hour = 11 Then
                result = "11 AM - 12 PM"
            ElseIf Hour = 12 Then
                result = "12 PM - 1 PM"
            ElseIf Hour = 23 Then
                result = "11 PM - 12 AM"
            ElseIf Hour > 12 Then
                ' For example, Hour 15 gives "3 PM - 4 PM".
                result = CDec(Hour - 12).ToString & " PM - " & CDec(Hour - 11).ToString & " PM"
            Else
                ' For example, Hour 9 gives "9 AM - 10 AM".
                result = Hour.ToString & " AM - " & (Hour + 1).ToString & " AM"
            End If
            Return result
        End Get
    End Property
End Class
