Public Module CollectionHelper

	''' <summary>
	''' True when the sequence is not Nothing and holds at least one item.
	''' </summary>
	Public Function NotEmpty(Of T)(ByVal items As IEnumerable(Of T)) As Boolean
		Return items IsNot Nothing AndAlso items.Any()
	End Function

End Module
