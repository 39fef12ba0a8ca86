Public Class Number

    Public Shared Function IsNullOrZero(value As Object) As Boolean

        Dim iValue As Integer

        Try
            iValue = Convert.ToInt32(value)
        Catch
            iValue = 0
        End Try

        Return iValue = 0

    End Function

End Class
