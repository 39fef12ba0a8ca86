''' <summary>
''' Folds any number of values into one Integer hash with the step hash*33 + item hash, starting
''' from 5381.
''' </summary>
Public Class HashCode

    Public Shared Function Combine(ParamArray values As Object()) As Integer
        Dim hash As Integer = 5381

        For Each item In values
            Dim combined As Long = (CLng(hash) << 5) + hash + If(item?.GetHashCode(), 0)
            ' Keeps only the low 32 bits, so overflow wraps instead of throwing; Nothing items add
            ' 0.
            hash = BitConverter.ToInt32(BitConverter.GetBytes(combined), 0)
        Next

        Return hash

    End Function

End Class
