''' <summary>
''' Query helper for the open vendor invoice items.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class OpenVendorInvoiceItemQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
