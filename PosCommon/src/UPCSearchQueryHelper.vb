''' <summary>
''' Query helper for the barcode search results.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class UPCSearchQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
