''' <summary>
''' Query helper for the mix and match criteria lines.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class V_MixMatchCriteriaDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
