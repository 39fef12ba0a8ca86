''' <summary>
''' Treats a value as zero when it converts to 0.0 or cannot be converted to Double.
''' </summary>
Public Class Number

    Public Shared Function IsNullOrZero(value As Object) As Boolean

        Dim iValue As Double

        Try
            iValue = Convert.ToDouble(value)
        Catch
            iValue = 0
        End Try

        Return iValue = 0

    End Function

End Class
