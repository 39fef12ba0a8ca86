Partial Public Class V_Warehouse_InventoryCollection

End Class
