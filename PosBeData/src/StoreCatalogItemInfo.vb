''' <summary>
''' Holds a catalog item's ID, vendor number and parent ID; IsInParentCatalog is true only when the
''' parent ID is above zero.
''' </summary>
Public Class StoreCatalogItemInfo
    Public Property CatalogItemID As Integer

    Public Property VendorNumber As String
    Public Property ParentCatalogItemID As Integer

    Public ReadOnly Property IsInParentCatalog As Boolean
        Get
            If ParentCatalogItemID > 0 Then Return True
            Return False
        End Get
    End Property


End Class
