' Holds a warehouse name string and has no other members.
Imports GalriVik
Imports System.Data.SqlClient

Friend Class V_WarehouseItemsWithExpiration

    Property Warehouse_Name_TX As String
    
End Class
