''' <summary>
''' Query helper for the promotion types.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class RefPromoTypeQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
