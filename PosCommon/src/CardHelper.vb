''' <summary>
''' Strips every listed character from a card number string and treats Nothing as an empty string.
''' </summary>
Public Class CardHelper

    Public Function RemoveCharsFromCustCardNo(inputString As String, charsToRemove As IEnumerable(Of Char)) As String

        Dim local = If(inputString, "")

        For Each c In charsToRemove
            local = local.Replace(c, "")
        Next

        Return local

    End Function

End Class
