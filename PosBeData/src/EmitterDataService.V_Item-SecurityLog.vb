' Routes entity reads and writes through the class's SendRequest as JSON and turns each reply back
' into a typed list. Every method takes the same four steps: it puts the caller's DataQuery, Id or
' update array, plus the UserAuth, into a request envelope; it serializes that envelope as the
' body of a urlrequest naming a route such as /colors/GetColors; it serializes the urlrequest
' again and passes it to SendRequest with a key marker; and it deserializes the reply into a list
' wrapper whose single list it returns. These methods have no fields of their own, so each call is
' built from locals only.
Imports System.ServiceModel.Security
Imports GalriVik
Imports GalriVik.GoodsEnums
Imports GalriVik.StoreDB
Imports GalriVik.Intf
Imports GalriVik.Service
Imports GalriVik.GoodsUtil
Imports GalriVik.DataQuery
Imports GalriVik.GoodsRules
Imports PosCommon
Imports PosCommon.GlobalFolders
Imports PosCommon.Utilties
Imports PosCommon.ComboTypes
Imports PosCommon.PluginTypes
Imports System.Drawing.Printing
Imports StoreLiveXChange
Imports StoreLiveXChange.Intf

Imports Newtonsoft.Json
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports FileHelpers


Partial Public Class EmitterDataService

    ''' <summary>
    ''' Fetches by one Id instead of a DataQuery, using RequestwithDetails, and returns whatever
    ''' list the reply carries under v_items, in the same wrapper the update method below uses.
    ''' </summary>
    Public Function GetV_ItemWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Item)
        ' RequestwithDetails holds only the Id and the caller's UserAuth. Nothing here checks
        ' either value, so a Nothing ua goes into the envelope unchanged, as it does in every
        ' method in this file.
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        ' The body is JSON text, not an object. dr is serialized first and the resulting string is
        ' stored in body, so when request is serialized on the following line the inner JSON
        ' becomes an escaped string value with each inner quote written as \". Whoever reads body
        ' must parse it a second time to get the fields back.
        Dim request As New urlrequest With {
                 .url = "/v_items/GetV_ItemWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        ' rawrequest is the only text SendRequest receives. The route in url travels inside it,
        ' not as a separate argument.
        Dim rawrequest = JsonConvert.SerializeObject(request)
        ' The second argument is the reply's list key followed by a double quote and a colon. In a
        ' VB string, """" is one quote character, so this builds v_items": with 7 letters plus 2
        ' symbols, 9 characters. Every method below builds its marker the same way from its own
        ' key.
        Dim data = SendRequest(rawrequest, "v_items" & """" & ":")
        ' A Nothing reply makes DeserializeObject throw ArgumentNullException. A reply that is the
        ' JSON literal null gives re as Nothing, so the next line throws NullReferenceException.
        ' Neither case is caught here, and the same holds for every method below.
        Dim re = JsonConvert.DeserializeObject(Of dtov_itemlist)(data)
        ' Returns the deserialized list object itself. This method keeps no other reference to it,
        ' so the caller owns it.
        Return re.v_items

    End Function
    ''' <summary>
    ''' Sends the whole dto array in one request and returns a newly deserialized list from the
    ''' reply, not the array passed in. Any change made on the receiving side is visible only
    ''' through the returned items, never through dto.
    ''' </summary>
    Public Function UpdateV_Items(dto() As dtoV_Item, ua As UserAuth) As List(Of dtoV_Item)
        ' Request is the shared envelope for queries and updates. Update calls set only updatelist
        ' and ua, and query calls set only dq and ua, so the other member keeps whatever default
        ' Request gives it.
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/v_items/UpdateV_Items",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        ' The update reply is read with the same v_items": marker and dtov_itemlist wrapper as the
        ' fetch above, so reads and writes come back in one shape.
        Dim data = SendRequest(rawrequest, "v_items" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtov_itemlist)(data)
        Return re.v_items

    End Function

    ''' <summary>
    ''' A query-style read. The DataQuery goes unchanged into Request.dq, so whatever it describes
    ''' is evaluated on the receiving side. This method does no filtering of its own and returns the
    ''' list exactly as received.
    ''' </summary>
    Public Function GetRefUPCs(dq As DataQuery, ua As UserAuth) As List(Of dtoRefUPC)
        ' A Nothing dq is not rejected here. It goes into the envelope as is.
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refupcs/GetRefUPCs",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        ' The marker here is refupcs":, 9 characters. Its key must match the refupcs property read
        ' from dtorefupclist below for the reply to land in the returned list.
        Dim data = SendRequest(rawrequest, "refupcs" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefupclist)(data)
        Return re.refupcs

    End Function
    ''' <summary>
    ''' Same Id-based shape as GetV_ItemWithDetails, sent to /refupcs/GetRefUPCWithDetails. The
    ''' reply list can hold any number of entries, including none, and it is returned without
    ''' filtering.
    ''' </summary>
    Public Function GetRefUPCWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefUPC)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/refupcs/GetRefUPCWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refupcs" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefupclist)(data)
        Return re.refupcs

    End Function
    ''' <summary>
    ''' An empty dto array still produces a full request and round trip. Nothing here returns early
    ''' when there is nothing to update.
    ''' </summary>
    Public Function UpdateRefUPCs(dto() As dtoRefUPC, ua As UserAuth) As List(Of dtoRefUPC)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refupcs/UpdateRefUPCs",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refupcs" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefupclist)(data)
        Return re.refupcs

    End Function

    ''' <summary>
    ''' Reads colors by DataQuery. Its marker is colors": (six letters, one quote and one colon), 8
    ''' characters.
    ''' </summary>
    Public Function GetColors(dq As DataQuery, ua As UserAuth) As List(Of dtoColor)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/colors/GetColors",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "colors" & """" & ":")
        ' Newtonsoft fills colors from the matching JSON key in the reply. If this property is
        ' renamed without a matching JsonProperty name, it is left at the wrapper's default, and
        ' this method then returns that default.
        Dim re = JsonConvert.DeserializeObject(Of dtocolorlist)(data)
        Return re.colors

    End Function
    ''' <summary>
    ''' Fetches colors by a single Decimal Id. The Id is sent as given, with no range or sign check,
    ''' so zero or negative values reach the receiving side unchanged.
    ''' </summary>
    Public Function GetColorWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoColor)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/colors/GetColorWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "colors" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtocolorlist)(data)
        Return re.colors

    End Function
    ''' <summary>
    ''' Writes the dto array to /colors/UpdateColors. Serialization only reads the array, so the
    ''' caller's dto objects are unchanged after the call, whatever the reply says.
    ''' </summary>
    Public Function UpdateColors(dto() As dtoColor, ua As UserAuth) As List(Of dtoColor)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/colors/UpdateColors",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "colors" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtocolorlist)(data)
        Return re.colors

    End Function

    ''' <summary>
    ''' Exceptions from SendRequest or from parsing the reply pass straight to the caller, because
    ''' no method in this class part catches them. The marker for items is items":, 7 characters.
    ''' </summary>
    Public Function GetItems(dq As DataQuery, ua As UserAuth) As List(Of dtoItem)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/items/GetItems",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "items" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtoitemlist)(data)
        Return re.items

    End Function
    ''' <summary>
    ''' Id-based item fetch. The result is a List(Of dtoItem) rather than a single dtoItem, so
    ''' callers must handle an empty list.
    ''' </summary>
    Public Function GetItemWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoItem)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/items/GetItemWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "items" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtoitemlist)(data)
        Return re.items

    End Function
    ''' <summary>
    ''' Item updates use the same items": marker and dtoitemlist wrapper as GetItems. A reply in
    ''' that shape is required even for a write.
    ''' </summary>
    Public Function UpdateItems(dto() As dtoItem, ua As UserAuth) As List(Of dtoItem)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/items/UpdateItems",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "items" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtoitemlist)(data)
        Return re.items

    End Function

    ''' <summary>
    ''' The plural spelling categorys is used consistently in the route folder, the marker
    ''' categorys": (11 characters) and the wrapper property. Keep all of them identical when
    ''' editing.
    ''' </summary>
    Public Function GetCategorys(dq As DataQuery, ua As UserAuth) As List(Of dtoCategory)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/categorys/GetCategorys",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "categorys" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtocategorylist)(data)
        Return re.categorys

    End Function
    ''' <summary>
    ''' Id-based category fetch, sent to /categorys/GetCategoryWithDetails and read back through
    ''' dtocategorylist.
    ''' </summary>
    Public Function GetCategoryWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoCategory)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/categorys/GetCategoryWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "categorys" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtocategorylist)(data)
        Return re.categorys

    End Function
    ''' <summary>
    ''' Category update. The returned list comes from the reply and may differ in count or content
    ''' from the dto array sent.
    ''' </summary>
    Public Function UpdateCategorys(dto() As dtoCategory, ua As UserAuth) As List(Of dtoCategory)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/categorys/UpdateCategorys",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "categorys" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtocategorylist)(data)
        Return re.categorys

    End Function

    ''' <summary>
    ''' Department read by DataQuery. The marker is depts":, 7 characters, and the reply is read
    ''' through dtodeptlist.
    ''' </summary>
    Public Function GetDepts(dq As DataQuery, ua As UserAuth) As List(Of dtoDept)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/depts/GetDepts",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "depts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtodeptlist)(data)
        Return re.depts

    End Function
    Public Function GetDeptWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoDept)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/depts/GetDeptWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "depts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtodeptlist)(data)
        Return re.depts

    End Function
    Public Function UpdateDepts(dto() As dtoDept, ua As UserAuth) As List(Of dtoDept)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/depts/UpdateDepts",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "depts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtodeptlist)(data)
        Return re.depts

    End Function

    ''' <summary>
    ''' Price read by DataQuery. The marker prices": (8 characters) also appears as the tail of
    ''' refprices":, so the price and reference-price methods are told apart by route and wrapper
    ''' type, not by a marker that is unique as a substring.
    ''' </summary>
    Public Function GetPrices(dq As DataQuery, ua As UserAuth) As List(Of dtoPrice)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/prices/GetPrices",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "prices" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtopricelist)(data)
        Return re.prices

    End Function
    ''' <summary>
    ''' Id-based price fetch. It returns a list in the same dtopricelist wrapper as GetPrices.
    ''' </summary>
    Public Function GetPriceWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoPrice)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/prices/GetPriceWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "prices" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtopricelist)(data)
        Return re.prices

    End Function
    Public Function UpdatePrices(dto() As dtoPrice, ua As UserAuth) As List(Of dtoPrice)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/prices/UpdatePrices",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "prices" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtopricelist)(data)
        Return re.prices

    End Function

    ''' <summary>
    ''' Payment read by DataQuery. The marker is pymts":, 7 characters, read through dtopymtlist.
    ''' </summary>
    Public Function GetPymts(dq As DataQuery, ua As UserAuth) As List(Of dtoPymt)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/pymts/GetPymts",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "pymts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtopymtlist)(data)
        Return re.pymts

    End Function
    Public Function GetPymtWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoPymt)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/pymts/GetPymtWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "pymts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtopymtlist)(data)
        Return re.pymts

    End Function
    Public Function UpdatePymts(dto() As dtoPymt, ua As UserAuth) As List(Of dtoPymt)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/pymts/UpdatePymts",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "pymts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtopymtlist)(data)
        Return re.pymts

    End Function

    ''' <summary>
    ''' Reference-payment read. Its marker refpymts": (10 characters) ends with the text of pymts":,
    ''' so only the route and dtorefpymtlist separate this entity from payments.
    ''' </summary>
    Public Function GetRefPymts(dq As DataQuery, ua As UserAuth) As List(Of dtoRefPymt)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refpymts/GetRefPymts",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refpymts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefpymtlist)(data)
        Return re.refpymts

    End Function
    Public Function GetRefPymtWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefPymt)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/refpymts/GetRefPymtWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refpymts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefpymtlist)(data)
        Return re.refpymts

    End Function
    ''' <summary>
    ''' Reference-payment update. It is sent as one request carrying the whole array, so the reply
    ''' covers all entries together.
    ''' </summary>
    Public Function UpdateRefPymts(dto() As dtoRefPymt, ua As UserAuth) As List(Of dtoRefPymt)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refpymts/UpdateRefPymts",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refpymts" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefpymtlist)(data)
        Return re.refpymts

    End Function

    ''' <summary>
    ''' Reference sale-detail read by DataQuery, sent to /refsaledtls/GetRefSaleDtls.
    ''' </summary>
    Public Function GetRefSaleDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoRefSaleDtl)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refsaledtls/GetRefSaleDtls",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        ' The marker is refsaledtls":, 11 letters plus a quote and a colon, 13 characters.
        Dim data = SendRequest(rawrequest, "refsaledtls" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefsaledtllist)(data)
        Return re.refsaledtls

    End Function
    Public Function GetRefSaleDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefSaleDtl)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/refsaledtls/GetRefSaleDtlWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refsaledtls" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefsaledtllist)(data)
        Return re.refsaledtls

    End Function
    Public Function UpdateRefSaleDtls(dto() As dtoRefSaleDtl, ua As UserAuth) As List(Of dtoRefSaleDtl)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refsaledtls/UpdateRefSaleDtls",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refsaledtls" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefsaledtllist)(data)
        Return re.refsaledtls

    End Function

    ''' <summary>
    ''' Reference security-type read by DataQuery.
    ''' </summary>
    Public Function GetRefSecurityTypes(dq As DataQuery, ua As UserAuth) As List(Of dtoRefSecurityType)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refsecuritytypes/GetRefSecurityTypes",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        ' The marker is refsecuritytypes":, 16 letters plus 2 symbols, 18 characters. It is the
        ' longest key in this class part.
        Dim data = SendRequest(rawrequest, "refsecuritytypes" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefsecuritytypelist)(data)
        Return re.refsecuritytypes

    End Function
    Public Function GetRefSecurityTypeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefSecurityType)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/refsecuritytypes/GetRefSecurityTypeWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refsecuritytypes" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefsecuritytypelist)(data)
        Return re.refsecuritytypes

    End Function
    Public Function UpdateRefSecurityTypes(dto() As dtoRefSecurityType, ua As UserAuth) As List(Of dtoRefSecurityType)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refsecuritytypes/UpdateRefSecurityTypes",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refsecuritytypes" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefsecuritytypelist)(data)
        Return re.refsecuritytypes

    End Function

    ''' <summary>
    ''' Reference price read by DataQuery. Its marker refprices": is 11 characters and contains
    ''' prices": inside it.
    ''' </summary>
    Public Function GetRefPrices(dq As DataQuery, ua As UserAuth) As List(Of dtoRefPrice)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refprices/GetRefPrices",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refprices" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefpricelist)(data)
        Return re.refprices

    End Function
    Public Function GetRefPriceWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefPrice)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/refprices/GetRefPriceWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refprices" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefpricelist)(data)
        Return re.refprices

    End Function
    Public Function UpdateRefPrices(dto() As dtoRefPrice, ua As UserAuth) As List(Of dtoRefPrice)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/refprices/UpdateRefPrices",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "refprices" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtorefpricelist)(data)
        Return re.refprices

    End Function



    ''' <summary>
    ''' Sale read by DataQuery. The marker is sales":, 7 characters, read through dtosalelist.
    ''' </summary>
    Public Function GetSales(dq As DataQuery, ua As UserAuth) As List(Of dtoSale)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/sales/GetSales",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "sales" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosalelist)(data)
        Return re.sales

    End Function
    Public Function GetSaleWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoSale)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/sales/GetSaleWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "sales" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosalelist)(data)
        Return re.sales

    End Function
    ''' <summary>
    ''' Sale update. Like every update here, it returns the reply's list rather than echoing dto, so
    ''' callers should use the returned items afterwards.
    ''' </summary>
    Public Function UpdateSales(dto() As dtoSale, ua As UserAuth) As List(Of dtoSale)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/sales/UpdateSales",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "sales" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosalelist)(data)
        Return re.sales

    End Function

    ''' <summary>
    ''' Sale-detail read by DataQuery, sent to /saledtls/GetSaleDtls and read through
    ''' dtosaledtllist.
    ''' </summary>
    Public Function GetSaleDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoSaleDtl)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/saledtls/GetSaleDtls",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        ' The marker saledtls": is 10 characters and is also the tail of refsaledtls":. The two
        ' entities differ in route and wrapper type, not in a marker that is unique as a
        ' substring.
        Dim data = SendRequest(rawrequest, "saledtls" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosaledtllist)(data)
        Return re.saledtls

    End Function
    Public Function GetSaleDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoSaleDtl)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/saledtls/GetSaleDtlWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "saledtls" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosaledtllist)(data)
        Return re.saledtls

    End Function
    Public Function UpdateSaleDtls(dto() As dtoSaleDtl, ua As UserAuth) As List(Of dtoSaleDtl)
        Dim dr = New Request() With {
     .updatelist = dto,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/saledtls/UpdateSaleDtls",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "saledtls" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosaledtllist)(data)
        Return re.saledtls

    End Function

    ''' <summary>
    ''' Security-log read by DataQuery. The marker is securitylogs":, 12 letters plus 2 symbols, 14
    ''' characters.
    ''' </summary>
    Public Function GetSecurityLogs(dq As DataQuery, ua As UserAuth) As List(Of dtoSecurityLog)
        Dim dr = New Request() With {
     .dq = dq,
        .ua = ua
                }
        Dim request As New urlrequest With {
         .url = "/securitylogs/GetSecurityLogs",
         .body = JsonConvert.SerializeObject(dr)
        }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "securitylogs" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosecurityloglist)(data)
        Return re.securitylogs

    End Function
    ''' <summary>
    ''' Id-based security-log fetch. It sends RequestwithDetails to
    ''' /securitylogs/GetSecurityLogWithDetails and returns the securitylogs list from
    ''' dtosecurityloglist, which may be empty.
    ''' </summary>
    Public Function GetSecurityLogWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoSecurityLog)
        Dim dr = New RequestwithDetails() With {
             .Id = Id,
                .ua = ua
                }
        Dim request As New urlrequest With {
                 .url = "/securitylogs/GetSecurityLogWithDetails",
                 .body = JsonConvert.SerializeObject(dr)
                }
        Dim rawrequest = JsonConvert.SerializeObject(request)
        Dim data = SendRequest(rawrequest, "securitylogs" & """" & ":")
        Dim re = JsonConvert.DeserializeObject(Of dtosecurityloglist)(data)
        Return re.securitylogs

    End Function
End Class
