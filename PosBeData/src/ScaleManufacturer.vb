''' <summary>
''' Maker of a scale, derived from its ScaleModel. It chooses the table that explains a scale's
''' error reply.
''' </summary>
Public Enum ScaleManufacturer
    Unknown
    MettlerToledo
    Hobart
End Enum
