' Client calls for vendor part numbers, warehouse locations, kits, stock in and out, receiving,
' transfers, adjustments and their status reference tables, all built the same way. Each method
' puts a DataQuery filter, a single Decimal Id or an array of DTOs, together with the caller's
' UserAuth, into a request object and serializes it. That text becomes the body of a urlrequest
' whose url is the collection path followed by the method's own name. SendRequest gets the outer
' JSON and a key marker, and the reply string is deserialized into the matching list wrapper,
' whose list is returned. Methods keep no shared state and need no call order; they have only
' SendRequest in common.
Imports PosCommon
Imports Newtonsoft.Json
Imports GalriVik

Partial Public Class EmitterDataService

    ''' <summary>
    ''' Fetches by one Decimal Id rather than by query, yet returns a list, because the reply is
    ''' read through the same dtoV_VendorPartNoList wrapper as the collection calls. One Id can
    ''' therefore give back zero, one or several rows, as many as the reply holds.
    ''' </summary>
    Public Function GetV_VendorPartNoWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_VendorPartNo)
        ' Only Id and ua are set, so any other members of RequestwithDetails are serialized with
        ' their default values.
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        ' Serializes twice. The request object first becomes compact JSON text, and that text is
        ' stored as the string body of urlrequest. In the outer JSON the body is therefore one
        ' quoted string with its inner quotes escaped, not a nested object, and a receiver reaches
        ' the request only by parsing that string again. Formatting.None keeps both layers free of
        ' indentation.
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/v_vendorpartnos/GetV_VendorPartNoWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        ' The second argument is the JSON key of the expected list followed by a quote and a
        ' colon. It is spelled exactly like the property read two lines down, and keeping the two
        ' spellings in step is part of every method's pattern.
        Dim str As String = SendRequest(json, "v_vendorpartnos"":")
        ' Nothing here catches errors, so a failure in SendRequest or malformed reply text
        ' propagates to the caller. A reply of the literal JSON null leaves item as Nothing, and
        ' the next line then throws NullReferenceException.
        Dim item As dtoV_VendorPartNoList = JsonConvert.DeserializeObject(Of dtoV_VendorPartNoList)(str)
        ' If the reply lacks the v_vendorpartnos key, the caller gets whatever the wrapper holds
        ' by default rather than an error.
        Return item.v_vendorpartnos
    End Function
 
    ''' <summary>
    ''' Sends the whole dto array as updatelist in a single request, so every item goes in one round
    ''' trip. The list returned is read from the reply, not copied from the array passed in. An
    ''' empty array is still sent as an empty updatelist, and Nothing is serialized as JSON null.
    ''' </summary>
    Public Function UpdateV_VendorPartNos(dto() As dtoV_VendorPartNo, ua As UserAuth) As List(Of dtoV_VendorPartNo)
    
        ' Only updatelist and ua are set and dq keeps its default. The same Request type serves
        ' both the query and update calls, which differ only in the member they fill.
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/v_vendorpartnos/UpdateV_VendorPartNos", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "v_vendorpartnos"":")
        Dim item As dtoV_VendorPartNoList = JsonConvert.DeserializeObject(Of dtoV_VendorPartNoList)(str)
        Return item.v_vendorpartnos
    End Function
  
    ''' <summary>
    ''' Query path for warehouse locations. The DataQuery goes into dq unchanged, and this method
    ''' adds only the route /warehouselocations/GetWarehouseLocations and the warehouselocations
    ''' key.
    ''' </summary>
    Public Function GetWarehouseLocations(dq As DataQuery, ua As UserAuth) As List(Of dtoWarehouseLocation)
        ' ua travels inside the serialized body, not as a separate member of urlrequest, so the
        ' user data is part of every body string.
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/warehouselocations/GetWarehouseLocations", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "warehouselocations"":")
        Dim item As dtoWarehouseLocationList = JsonConvert.DeserializeObject(Of dtoWarehouseLocationList)(str)
        Return item.warehouselocations
    End Function

    ''' <summary>
    ''' Example: Id 12 gives a body whose Id member is 12, sent to
    ''' /warehouselocations/GetWarehouseLocationWithDetails. The reply is unpacked under the same
    ''' warehouselocations key as the query call, so both return List(Of dtoWarehouseLocation).
    ''' </summary>
    Public Function GetWarehouseLocationWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoWarehouseLocation)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/warehouselocations/GetWarehouseLocationWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "warehouselocations"":")
        Dim item As dtoWarehouseLocationList = JsonConvert.DeserializeObject(Of dtoWarehouseLocationList)(str)
        Return item.warehouselocations
    End Function

    ''' <summary>
    ''' Batch save for warehouse locations. It differs from the query call only in filling
    ''' updatelist instead of dq and in its route name, and decodes the reply through the same
    ''' dtoWarehouseLocationList wrapper.
    ''' </summary>
    Public Function UpdateWarehouseLocations(dto() As dtoWarehouseLocation, ua As UserAuth) As List(Of dtoWarehouseLocation)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/warehouselocations/UpdateWarehouseLocations", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "warehouselocations"":")
        Dim item As dtoWarehouseLocationList = JsonConvert.DeserializeObject(Of dtoWarehouseLocationList)(str)
        Return item.warehouselocations
    End Function
  
    ''' <summary>
    ''' Kits query. The marker passed to SendRequest is the text kits followed by a quote and a
    ''' colon, matching the kits list that dtoKitList exposes.
    ''' </summary>
    Public Function GetKits(dq As DataQuery, ua As UserAuth) As List(Of dtoKit)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/kits/GetKits", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "kits"":")
        Dim item As dtoKitList = JsonConvert.DeserializeObject(Of dtoKitList)(str)
        Return item.kits
    End Function

    ''' <summary>
    ''' Single-kit lookup by Decimal Id at /kits/GetKitWithDetails. Like every WithDetails call
    ''' here, it returns a list even though one Id is sent.
    ''' </summary>
    Public Function GetKitWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoKit)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/kits/GetKitWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "kits"":")
        Dim item As dtoKitList = JsonConvert.DeserializeObject(Of dtoKitList)(str)
        Return item.kits
    End Function

    ''' <summary>
    ''' Submits the kit array to /kits/UpdateKits and returns the kits list carried by the reply. ua
    ''' goes in the same body as the array.
    ''' </summary>
    Public Function UpdateKits(dto() As dtoKit, ua As UserAuth) As List(Of dtoKit)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/kits/UpdateKits", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "kits"":")
        Dim item As dtoKitList = JsonConvert.DeserializeObject(Of dtoKitList)(str)
        Return item.kits
    End Function
  
    ''' <summary>
    ''' Stock-in query in the same three steps as the other query calls: a request object, an
    ''' envelope routed to /inventoryins/GetInventoryIns, then decoding through dtoInventoryInList
    ''' to return its inventoryins list.
    ''' </summary>
    Public Function GetInventoryIns(dq As DataQuery, ua As UserAuth) As List(Of dtoInventoryIn)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryins/GetInventoryIns", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryins"":")
        Dim item As dtoInventoryInList = JsonConvert.DeserializeObject(Of dtoInventoryInList)(str)
        Return item.inventoryins
    End Function

    ''' <summary>
    ''' On the client side this differs from GetInventoryIns only in sending Id instead of a
    ''' DataQuery; the WithDetails route name is the only other difference.
    ''' </summary>
    Public Function GetInventoryInWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoInventoryIn)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryins/GetInventoryInWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryins"":")
        Dim item As dtoInventoryInList = JsonConvert.DeserializeObject(Of dtoInventoryInList)(str)
        Return item.inventoryins
    End Function

    ''' <summary>
    ''' Stock-in update. The full array is serialized on each call, so N items produce one body
    ''' containing all N. The reply list can differ in length from dto, since it is whatever the
    ''' reply holds.
    ''' </summary>
    Public Function UpdateInventoryIns(dto() As dtoInventoryIn, ua As UserAuth) As List(Of dtoInventoryIn)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryins/UpdateInventoryIns", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryins"":")
        Dim item As dtoInventoryInList = JsonConvert.DeserializeObject(Of dtoInventoryInList)(str)
        Return item.inventoryins
    End Function
  
    ''' <summary>
    ''' Stock-out query at /inventoryouts/GetInventoryOuts. A Nothing dq is serialized as JSON null
    ''' inside the body instead of raising an error here.
    ''' </summary>
    Public Function GetInventoryOuts(dq As DataQuery, ua As UserAuth) As List(Of dtoInventoryOut)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryouts/GetInventoryOuts", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryouts"":")
        Dim item As dtoInventoryOutList = JsonConvert.DeserializeObject(Of dtoInventoryOutList)(str)
        Return item.inventoryouts
    End Function

    ''' <summary>
    ''' Id lookup for stock-out records, decoded under the inventoryouts key shared by all three
    ''' stock-out methods.
    ''' </summary>
    Public Function GetInventoryOutWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoInventoryOut)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryouts/GetInventoryOutWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryouts"":")
        Dim item As dtoInventoryOutList = JsonConvert.DeserializeObject(Of dtoInventoryOutList)(str)
        Return item.inventoryouts
    End Function

    ''' <summary>
    ''' Stock-out update. The three inventoryouts methods share key and wrapper, so renaming the
    ''' collection means changing route, marker and property together in each.
    ''' </summary>
    Public Function UpdateInventoryOuts(dto() As dtoInventoryOut, ua As UserAuth) As List(Of dtoInventoryOut)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryouts/UpdateInventoryOuts", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryouts"":")
        Dim item As dtoInventoryOutList = JsonConvert.DeserializeObject(Of dtoInventoryOutList)(str)
        Return item.inventoryouts
    End Function
  
    ''' <summary>
    ''' Receiving header query. The route's collection segment, inventoryreceives, is also the reply
    ''' key, a pairing that each method in this file keeps.
    ''' </summary>
    Public Function GetInventoryReceives(dq As DataQuery, ua As UserAuth) As List(Of dtoInventoryReceive)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryreceives/GetInventoryReceives", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryreceives"":")
        Dim item As dtoInventoryReceiveList = JsonConvert.DeserializeObject(Of dtoInventoryReceiveList)(str)
        Return item.inventoryreceives
    End Function

    ''' <summary>
    ''' Receiving header lookup by Id. The reply is read into dtoInventoryReceiveList the same way
    ''' as the query result.
    ''' </summary>
    Public Function GetInventoryReceiveWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoInventoryReceive)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryreceives/GetInventoryReceiveWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryreceives"":")
        Dim item As dtoInventoryReceiveList = JsonConvert.DeserializeObject(Of dtoInventoryReceiveList)(str)
        Return item.inventoryreceives
    End Function

    ''' <summary>
    ''' Receiving header update through /inventoryreceives/UpdateInventoryReceives, returning the
    ''' inventoryreceives list from the reply.
    ''' </summary>
    Public Function UpdateInventoryReceives(dto() As dtoInventoryReceive, ua As UserAuth) As List(Of dtoInventoryReceive)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryreceives/UpdateInventoryReceives", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryreceives"":")
        Dim item As dtoInventoryReceiveList = JsonConvert.DeserializeObject(Of dtoInventoryReceiveList)(str)
        Return item.inventoryreceives
    End Function
  
    ''' <summary>
    ''' Receiving line query. Detail rows have their own route and key, inventoryreceivedtls,
    ''' separate from the header calls, so lines are fetched through these calls and their
    ''' dtoInventoryReceiveDtlList wrapper.
    ''' </summary>
    Public Function GetInventoryReceiveDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoInventoryReceiveDtl)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryreceivedtls/GetInventoryReceiveDtls", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryreceivedtls"":")
        Dim item As dtoInventoryReceiveDtlList = JsonConvert.DeserializeObject(Of dtoInventoryReceiveDtlList)(str)
        Return item.inventoryreceivedtls
    End Function

    ''' <summary>
    ''' Id lookup for receiving lines at /inventoryreceivedtls/GetInventoryReceiveDtlWithDetails,
    ''' returned as a list like the other Id calls.
    ''' </summary>
    Public Function GetInventoryReceiveDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoInventoryReceiveDtl)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryreceivedtls/GetInventoryReceiveDtlWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryreceivedtls"":")
        Dim item As dtoInventoryReceiveDtlList = JsonConvert.DeserializeObject(Of dtoInventoryReceiveDtlList)(str)
        Return item.inventoryreceivedtls
    End Function

    ''' <summary>
    ''' Receiving line update. All lines in dto are sent as one updatelist, and the lines read back
    ''' under inventoryreceivedtls are returned.
    ''' </summary>
    Public Function UpdateInventoryReceiveDtls(dto() As dtoInventoryReceiveDtl, ua As UserAuth) As List(Of dtoInventoryReceiveDtl)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryreceivedtls/UpdateInventoryReceiveDtls", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryreceivedtls"":")
        Dim item As dtoInventoryReceiveDtlList = JsonConvert.DeserializeObject(Of dtoInventoryReceiveDtlList)(str)
        Return item.inventoryreceivedtls
    End Function
  
    ''' <summary>
    ''' Query for receiving status reference rows. The key refreceivestss is the type name
    ''' RefReceiveSts with an s appended, and it is spelled that way in the route, the marker and
    ''' the property alike.
    ''' </summary>
    Public Function GetRefReceiveStss(dq As DataQuery, ua As UserAuth) As List(Of dtoRefReceiveSts)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/refreceivestss/GetRefReceiveStss", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "refreceivestss"":")
        Dim item As dtoRefReceiveStsList = JsonConvert.DeserializeObject(Of dtoRefReceiveStsList)(str)
        Return item.refreceivestss
    End Function

    ''' <summary>
    ''' Id lookup for a receiving status row, read back through dtoRefReceiveStsList.
    ''' </summary>
    Public Function GetRefReceiveStsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefReceiveSts)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/refreceivestss/GetRefReceiveStsWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "refreceivestss"":")
        Dim item As dtoRefReceiveStsList = JsonConvert.DeserializeObject(Of dtoRefReceiveStsList)(str)
        Return item.refreceivestss
    End Function

    ''' <summary>
    ''' Update for receiving status rows at /refreceivestss/UpdateRefReceiveStss, returning the
    ''' refreceivestss list from the reply.
    ''' </summary>
    Public Function UpdateRefReceiveStss(dto() As dtoRefReceiveSts, ua As UserAuth) As List(Of dtoRefReceiveSts)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/refreceivestss/UpdateRefReceiveStss", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "refreceivestss"":")
        Dim item As dtoRefReceiveStsList = JsonConvert.DeserializeObject(Of dtoRefReceiveStsList)(str)
        Return item.refreceivestss
    End Function
  
    ''' <summary>
    ''' Inventory view query at /v_inventorys/GetV_Inventorys. The key v_inventorys keeps the
    ''' underscore and lower case of the route segment.
    ''' </summary>
    Public Function GetV_Inventorys(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Inventory)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/v_inventorys/GetV_Inventorys", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "v_inventorys"":")
        Dim item As dtoV_InventoryList = JsonConvert.DeserializeObject(Of dtoV_InventoryList)(str)
        Return item.v_inventorys
    End Function

    ''' <summary>
    ''' Id lookup against the v_inventorys collection, decoded through dtoV_InventoryList like the
    ''' query call.
    ''' </summary>
    Public Function GetV_InventoryWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Inventory)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/v_inventorys/GetV_InventoryWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "v_inventorys"":")
        Dim item As dtoV_InventoryList = JsonConvert.DeserializeObject(Of dtoV_InventoryList)(str)
        Return item.v_inventorys
    End Function

    ''' <summary>
    ''' Sends dto as updatelist to /v_inventorys/UpdateV_Inventorys and returns the v_inventorys
    ''' list from the reply.
    ''' </summary>
    Public Function UpdateV_Inventorys(dto() As dtoV_Inventory, ua As UserAuth) As List(Of dtoV_Inventory)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/v_inventorys/UpdateV_Inventorys", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "v_inventorys"":")
        Dim item As dtoV_InventoryList = JsonConvert.DeserializeObject(Of dtoV_InventoryList)(str)
        Return item.v_inventorys
    End Function
  
    ''' <summary>
    ''' Transfer header query. The DataQuery decides which transfers come back, and this method
    ''' supplies only the route and the transfers key.
    ''' </summary>
    Public Function GetTransfers(dq As DataQuery, ua As UserAuth) As List(Of dtoTransfer)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/transfers/GetTransfers", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "transfers"":")
        Dim item As dtoTransferList = JsonConvert.DeserializeObject(Of dtoTransferList)(str)
        Return item.transfers
    End Function

    ''' <summary>
    ''' Transfer lookup by Id. Decimal is the Id type of every WithDetails call here, and the value
    ''' goes into the body as given.
    ''' </summary>
    Public Function GetTransferWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTransfer)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/transfers/GetTransferWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "transfers"":")
        Dim item As dtoTransferList = JsonConvert.DeserializeObject(Of dtoTransferList)(str)
        Return item.transfers
    End Function

    ''' <summary>
    ''' Transfer header update. The caller's array is sent whole and the returned list comes from
    ''' the reply's transfers key.
    ''' </summary>
    Public Function UpdateTransfers(dto() As dtoTransfer, ua As UserAuth) As List(Of dtoTransfer)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/transfers/UpdateTransfers", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "transfers"":")
        Dim item As dtoTransferList = JsonConvert.DeserializeObject(Of dtoTransferList)(str)
        Return item.transfers
    End Function
  
    ''' <summary>
    ''' Transfer line query on its own collection, transferdtls, separate from the header calls
    ''' above.
    ''' </summary>
    Public Function GetTransferDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoTransferDtl)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/transferdtls/GetTransferDtls", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "transferdtls"":")
        Dim item As dtoTransferDtlList = JsonConvert.DeserializeObject(Of dtoTransferDtlList)(str)
        Return item.transferdtls
    End Function

    ''' <summary>
    ''' Id lookup for transfer lines at /transferdtls/GetTransferDtlWithDetails.
    ''' </summary>
    Public Function GetTransferDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTransferDtl)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/transferdtls/GetTransferDtlWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "transferdtls"":")
        Dim item As dtoTransferDtlList = JsonConvert.DeserializeObject(Of dtoTransferDtlList)(str)
        Return item.transferdtls
    End Function

    ''' <summary>
    ''' Transfer line update. One request carries every line in dto, and the transferdtls list from
    ''' the reply is returned.
    ''' </summary>
    Public Function UpdateTransferDtls(dto() As dtoTransferDtl, ua As UserAuth) As List(Of dtoTransferDtl)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/transferdtls/UpdateTransferDtls", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "transferdtls"":")
        Dim item As dtoTransferDtlList = JsonConvert.DeserializeObject(Of dtoTransferDtlList)(str)
        Return item.transferdtls
    End Function
  
    ''' <summary>
    ''' Query for transfer status reference rows. The key reftransferstss follows the same
    ''' appended-s pattern as refreceivestss.
    ''' </summary>
    Public Function GetRefTransferStss(dq As DataQuery, ua As UserAuth) As List(Of dtoRefTransferSts)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/reftransferstss/GetRefTransferStss", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "reftransferstss"":")
        Dim item As dtoRefTransferStsList = JsonConvert.DeserializeObject(Of dtoRefTransferStsList)(str)
        Return item.reftransferstss
    End Function

    ''' <summary>
    ''' Id lookup for a transfer status row, decoded through dtoRefTransferStsList.
    ''' </summary>
    Public Function GetRefTransferStsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefTransferSts)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/reftransferstss/GetRefTransferStsWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "reftransferstss"":")
        Dim item As dtoRefTransferStsList = JsonConvert.DeserializeObject(Of dtoRefTransferStsList)(str)
        Return item.reftransferstss
    End Function

    ''' <summary>
    ''' Update for transfer status rows, returning the reftransferstss list the reply carries.
    ''' </summary>
    Public Function UpdateRefTransferStss(dto() As dtoRefTransferSts, ua As UserAuth) As List(Of dtoRefTransferSts)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/reftransferstss/UpdateRefTransferStss", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "reftransferstss"":")
        Dim item As dtoRefTransferStsList = JsonConvert.DeserializeObject(Of dtoRefTransferStsList)(str)
        Return item.reftransferstss
    End Function
  
    ''' <summary>
    ''' Adjustment header query at /inventoryadjusts/GetInventoryAdjusts, decoded through
    ''' dtoInventoryAdjustList.
    ''' </summary>
    Public Function GetInventoryAdjusts(dq As DataQuery, ua As UserAuth) As List(Of dtoInventoryAdjust)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryadjusts/GetInventoryAdjusts", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryadjusts"":")
        Dim item As dtoInventoryAdjustList = JsonConvert.DeserializeObject(Of dtoInventoryAdjustList)(str)
        Return item.inventoryadjusts
    End Function

    ''' <summary>
    ''' Adjustment lookup by Id, sharing the inventoryadjusts key and wrapper with the query and
    ''' update calls.
    ''' </summary>
    Public Function GetInventoryAdjustWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoInventoryAdjust)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryadjusts/GetInventoryAdjustWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryadjusts"":")
        Dim item As dtoInventoryAdjustList = JsonConvert.DeserializeObject(Of dtoInventoryAdjustList)(str)
        Return item.inventoryadjusts
    End Function

    ''' <summary>
    ''' Adjustment header update. All items in dto are sent together as updatelist with ua.
    ''' </summary>
    Public Function UpdateInventoryAdjusts(dto() As dtoInventoryAdjust, ua As UserAuth) As List(Of dtoInventoryAdjust)
    
        Dim Request As New Request() With {.updatelist = dto, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryadjusts/UpdateInventoryAdjusts", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryadjusts"":")
        Dim item As dtoInventoryAdjustList = JsonConvert.DeserializeObject(Of dtoInventoryAdjustList)(str)
        Return item.inventoryadjusts
    End Function
  
    ''' <summary>
    ''' Adjustment line query on the inventoryadjustdtls collection, separate from the adjustment
    ''' headers.
    ''' </summary>
    Public Function GetInventoryAdjustDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoInventoryAdjustDtl)
        Dim Request As New Request() With {.dq = dq, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryadjustdtls/GetInventoryAdjustDtls", .body = JsonConvert.SerializeObject(Request, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryadjustdtls"":")
        Dim item As dtoInventoryAdjustDtlList = JsonConvert.DeserializeObject(Of dtoInventoryAdjustDtlList)(str)
        Return item.inventoryadjustdtls
    End Function

    ''' <summary>
    ''' Id lookup for adjustment lines at /inventoryadjustdtls/GetInventoryAdjustDtlWithDetails.
    ''' </summary>
    Public Function GetInventoryAdjustDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoInventoryAdjustDtl)
        Dim RequestwithDetails As New RequestwithDetails() With {.Id = Id, .ua = ua}
        Dim json As String = JsonConvert.SerializeObject(New urlrequest() With {.url = "/inventoryadjustdtls/GetInventoryAdjustDtlWithDetails", .body = JsonConvert.SerializeObject(RequestwithDetails, Formatting.None)}, Formatting.None)
        Dim str As String = SendRequest(json, "inventoryadjustdtls"":")
        ' A reply holding an empty inventoryadjustdtls array gives an empty list, which differs
        ' from the default value returned when the key is absent.
        Dim item As dtoInventoryAdjustDtlList = JsonConvert.DeserializeObject(Of dtoInventoryAdjustDtlList)(str)
        Return item.inventoryadjustdtls
    End Function
  
End Class
