''' <summary>
''' Lets an object report unsaved changes and whether it passes validation.
''' </summary>
Public Interface IHasChanges

    ReadOnly Property HasChanges() As Boolean
    ReadOnly Property IsValid() As Boolean
End Interface
