''' <summary>
''' Exposes a record's inserted state read-only and its deleted flag read-write.
''' </summary>
Public Interface IState
    ReadOnly Property IsInserted() As Boolean
    Property IsDeleted() As Boolean
End Interface
