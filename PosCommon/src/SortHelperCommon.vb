Public Class SortHelperCommon

	''' <summary>
	''' Compares two strings the way a person reads item numbers: runs of digits by their value
	''' ("A2" before "A10"), other characters without regard to case. Nothing and "" come first.
	''' </summary>
	Public Shared Function SortAlphaNumeric(ByVal x As String, ByVal y As String) As Integer
		If String.IsNullOrEmpty(x) OrElse String.IsNullOrEmpty(y) Then
			Return If(String.IsNullOrEmpty(x), 0, 1) - If(String.IsNullOrEmpty(y), 0, 1)
		End If
		Dim i As Integer = 0
		Dim j As Integer = 0
		While i < x.Length AndAlso j < y.Length
			If Char.IsDigit(x(i)) AndAlso Char.IsDigit(y(j)) Then
				Dim si As Integer = i
				Dim sj As Integer = j
				While i < x.Length AndAlso Char.IsDigit(x(i))
					i += 1
				End While
				While j < y.Length AndAlso Char.IsDigit(y(j))
					j += 1
				End While
				Dim a As String = x.Substring(si, i - si).TrimStart("0"c)
				Dim b As String = y.Substring(sj, j - sj).TrimStart("0"c)
				If a.Length <> b.Length Then Return a.Length.CompareTo(b.Length)
				Dim c As Integer = String.CompareOrdinal(a, b)
				If c <> 0 Then Return c
			Else
				Dim c As Integer = Char.ToUpperInvariant(x(i)).CompareTo(Char.ToUpperInvariant(y(j)))
				If c <> 0 Then Return c
				i += 1
				j += 1
			End If
		End While
		Return (x.Length - i).CompareTo(y.Length - j)
	End Function

End Class
