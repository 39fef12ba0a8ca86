''' <summary>
''' Query helper for the archive databases.
''' Callers set criteria, order and limits on the inherited DataQuery directly.
''' </summary>
Public Class RefArchiveDBQueryHelper
    Inherits GalriVik.BaseQueryHelper

End Class
