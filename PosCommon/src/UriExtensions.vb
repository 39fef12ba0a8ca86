Imports System.Runtime.CompilerServices

Public Module UriExtensions
	<Extension()>
	Public Function ExtractParameters(uri As Uri) As Dictionary(Of String, String)
		Dim query = uri.Query
		Dim queryItems = query.TrimStart("?"c).Split("&"c)
		Dim output = New Dictionary(Of String, String)
		For Each itm In queryItems
			' Splitting into at most two parts keeps any later "=" in the value, so "a=b=c" gives
			' key "a" and value "b=c".
			Dim parts = itm.Split({"="c}, 2)
			If parts(0) <> "" Then
				Dim key = Uri.UnescapeDataString(parts(0))
				Dim value = If(parts.Length = 2, Uri.UnescapeDataString(parts(1)), "")
				' A repeated key keeps its last value, and a key with no "=" maps to an empty
				' string.
				output(key) = value
			End If
		Next
		Return output
	End Function
End Module
