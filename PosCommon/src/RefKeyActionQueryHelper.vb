''' <summary>
''' Query helper for the key actions.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class RefKeyActionQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
