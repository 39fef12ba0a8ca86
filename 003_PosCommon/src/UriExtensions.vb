Imports System.Runtime.CompilerServices

Public Module UriExtensions
	<Extension()>
	Public Function ExtractParameters(uri As Uri) As Dictionary(Of String, String)
		Dim query = uri.Query
		Dim queryItems = query.TrimStart("?"c).Split("&"c)
		Dim output = New Dictionary(Of String, String)
		For Each itm In queryItems
			Dim parts = itm.Split("="c)
			If parts.Length = 2 Then
				Dim key = parts(0)
				Dim value = parts(1)
				output(key) = value
			End If
		Next
		Return output
	End Function
End Module
