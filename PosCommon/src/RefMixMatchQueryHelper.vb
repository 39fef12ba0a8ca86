''' <summary>
''' Query helper for the mix and match types.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class RefMixMatchQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
