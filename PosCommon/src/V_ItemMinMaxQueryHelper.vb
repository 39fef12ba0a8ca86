''' <summary>
''' Query helper for the item min/max rows.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class V_ItemMinMaxQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
