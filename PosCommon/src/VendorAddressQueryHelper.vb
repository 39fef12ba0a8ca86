''' <summary>
''' Query helper for the vendor addresses.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class VendorAddressQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
