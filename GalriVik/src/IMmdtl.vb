''' <summary>
''' Requires one parameterless UpdateQty method, whose effect implementers define.
''' </summary>
Public Interface IMmdtl
    Sub UpdateQty()
End Interface
