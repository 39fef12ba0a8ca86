Imports System.Runtime.CompilerServices

Public Module NullableExtensions

	''' <summary>
	''' Returns the target if it has a value, else the first fallback that has one, else Nothing.
	''' </summary>
	<Extension()>
	Public Function Fallback(Of T As Structure)(ByVal nullable As T?, ParamArray fallbacks() As T?) As T?

		' Default value
		Dim value As T? = Nothing

		' First check the target value
		If nullable.HasValue Then
			value = nullable

		Else
			' Check neighbour values
			For Each fallback In fallbacks

				If fallback.HasValue Then
					' Found one!
					value = fallback
					Exit For
				End If
			Next
		End If

		' Return 'null' or the found value
		Return value
	End Function

End Module
