Partial Public Class V_WarehouseLocationCollection

End Class
