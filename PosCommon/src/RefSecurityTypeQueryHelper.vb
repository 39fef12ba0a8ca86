''' <summary>
''' Query helper for the security types.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class RefSecurityTypeQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
