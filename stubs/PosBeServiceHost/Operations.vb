' Stands in for the remote PosBeService server (the service behind PosBeData's PosBeServiceClient),
' which is not part of these libraries: the operations beyond the list operations, each written from
' what its callers in the libraries read back, computed from the rows the stand-in stores.

''' <summary>
''' One public method per contract operation, named and typed as the operation; Invoke finds it by
''' name, for the WCF endpoint and for any other way a request arrives.
''' </summary>
Partial Public Class PosBeServer

#Region "Numbers"

    ''' <summary>
    ''' The next invoice number (Invoice.LoadDefaults puts the invoice prefix before it).
    ''' </summary>
    Public Function GetNextInvoiceNum(ByVal ua As PosCommon.UserAuth) As Integer
        Return m_Store.NextNumber("Invoice")
    End Function

    ''' <summary>
    ''' The next purchase order number (PurchaseOrderCollection.CopyPo).
    ''' </summary>
    Public Function GetNextPONum(ByVal ua As PosCommon.UserAuth) As Integer
        Return m_Store.NextNumber("PO")
    End Function

#End Region

#Region "Lists"

    ''' <summary>
    ''' The tables saved to since LastSyncDate, joined by commas (BoLov's cache refresh).
    ''' </summary>
    Public Function GetObjectsModified(ByVal LastSyncDate As Date, ByVal ua As PosCommon.UserAuth) As String
        Return m_Store.ObjectsModified(LastSyncDate)
    End Function

    ''' <summary>
    ''' The item with its children. The stored prices of the item are split as the item shows them:
    ''' selling prices (SLPRC) of no store (RegPrices), selling prices of StoreID, or of every store
    ''' with MultiStore (StoreSpecificRegPrices), and the other prices (Prices); BaseKits are the kits
    ''' the item is a part of.
    ''' </summary>
    Public Function GetV_ItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth, ByVal StoreID As Integer, ByVal MultiStore As Boolean) As PosCommon.dtoV_Item()
        Dim items As PosCommon.dtoV_Item() = m_Store.SelectWithDetails(GetType(PosCommon.dtoV_Item), Id)
        For Each item As PosCommon.dtoV_Item In items
            Dim prices As PosCommon.dtoPrice() = If(item.Prices, {})
            item.RegPrices = prices.Where(Function(p) p.Ref_Price_CD = PosCommon.DB_Ref_Price_CD.SLPRC AndAlso p.Store_ID Is Nothing).ToArray()
            item.StoreSpecificRegPrices = prices.Where(Function(p) p.Ref_Price_CD = PosCommon.DB_Ref_Price_CD.SLPRC AndAlso p.Store_ID IsNot Nothing AndAlso (MultiStore OrElse p.Store_ID = StoreID)).ToArray()
            item.Prices = prices.Where(Function(p) p.Ref_Price_CD <> PosCommon.DB_Ref_Price_CD.SLPRC).ToArray()
            item.BaseKits = m_Store.SelectWhere(GetType(PosCommon.dtoKit), "Kit_Item_ID", Id)
        Next
        Return items
    End Function

#End Region

End Class
