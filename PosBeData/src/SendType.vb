''' <summary>
''' What a ScaleSendResult reports on: the item (PLU) record itself, its ingredients, its nutrition
''' facts, or the item's removal from the scale, the parts of a V_ScaleBatchDtl sent to a scale.
''' </summary>
Public Enum SendType
    Item
    Ingredients
    Nutrifacts
    Delete
End Enum
