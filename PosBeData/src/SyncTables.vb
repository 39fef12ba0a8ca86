''' <summary>
''' Local tables that DataUpdater refreshes from the server. daoLocalSyncSettings stores each one's
''' last sync time under the member's name, so a member must not be renamed.
''' </summary>
Public Enum SyncTables
    POHEADER
    PODTL
    ITEM
    PRICE
    UPC
    VENDORPARTNO
    VENDORS
    ADDRESS
    WAREHOUSE
    ITEMTOTAL
    INVENTORYCOUNTDTL
    INVENTORYCOUNT
End Enum
