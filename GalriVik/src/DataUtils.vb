''' <summary>
''' Shared string checks: IsDate and IsNumber succeed when the text parses as DateTime or Single,
''' and IsDbDate adds shape rules on top of IsDate.
''' </summary>
Public Class DataUtils
    Public Shared Function IsDbDate(ByVal value As String) As Boolean
        Dim ret As Boolean = False
        If IsDate(value) Then
            ' Also needs more than five characters and at least two slashes, so 1/2/2020 passes
            ' while 2020-01-02 fails even though it parses.
            If value.Length > 5 Then
                If value.Split(New Char() {"/"c}).Length > 2 Then
                    ret = True
                End If
            End If
        End If
        Return ret
    End Function
    Public Shared Function IsDate(ByVal value As String) As Boolean
        Try
            System.DateTime.Parse(value)
            Return True

        Catch
            Return False

        End Try
    End Function
    Public Shared Function IsNumber(ByVal value As String) As Boolean

        Dim test As Single
        Return Single.TryParse(value, test)
    End Function
End Class
