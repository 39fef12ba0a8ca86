''' <summary>
''' Query helper for the min/max stock levels.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class MinMaxQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
