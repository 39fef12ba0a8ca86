' Client-side wrappers that forward read and update calls for several report and lookup
' collections to a remote service as JSON. Each method packs its arguments into a Request or
' RequestwithDetails, serializes that into the body string of a urlrequest next to a route of the
' form /collection/MethodName, and hands the outer JSON to SendRequest together with the
' collection's reply key. The reply string is then deserialized into the collection's list wrapper
' and that wrapper's list property is returned. The methods keep no state of their own, and none
' needs another to run first.
Imports System.Data.SqlClient
Imports System.Web
Imports PosCommon.APIModel.Utils


Imports GalriVik
Imports PosCommon
Imports PosCommon.ApiSerializer
Imports StoreLiveXChange
Imports Newtonsoft.Json
Imports StoreLiveWebXChange

Partial Public Class EmitterDataService

''' <summary>
''' Query form: the caller's DataQuery and UserAuth are the only values assigned, so Id and
''' updatelist keep whatever defaults the Request type gives them.
''' </summary>
Public Function GetV_AccountingInventoryCostAdjusts(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_AccountingInventoryCostAdjust)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
' The body is serialized on its own first and then embedded as a string value, so the outer JSON
' carries it as escaped text. For example, body becomes "{\"dq\":...}" rather than a nested
' object, and a receiver reading url and body gets body back as text that needs a second parse.
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_accountinginventorycostadjusts/GetV_AccountingInventoryCostAdjusts",
.body = JsonConvert.SerializeObject(Request)
})
' The second argument is the collection name followed by a double quote and a colon. The doubled
' quote in a VB literal yields one quote character, so this passes
' v_accountinginventorycostadjusts": which is the shape the property key takes in JSON text.
Dim s As String = SendRequest(jsonparam, "v_accountinginventorycostadjusts"":")
' The wrapper's list property is filled only if the reply has a matching key. With Newtonsoft's
' default settings an unknown key is ignored, and the property keeps the value the wrapper gives
' it.
Dim response As dtoV_AccountingInventoryCostAdjustlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_AccountingInventoryCostAdjustlist)(s)
Return response.v_accountinginventorycostadjusts
End Function

''' <summary>
''' Detail lookup by one Decimal Id. The result is still a list because the reply is read through
''' the same list wrapper as the query form.
''' </summary>
Public Function GetV_AccountingInventoryCostAdjustWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_AccountingInventoryCostAdjust)
' RequestwithDetails carries only the Id and the user auth, with no DataQuery.
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_accountinginventorycostadjusts/GetV_AccountingInventoryCostAdjustWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
' Reads and detail reads share the reply key and wrapper, so a change to the collection's JSON
' name must be made in every method of the group.
Dim s As String = SendRequest(jsonparam, "v_accountinginventorycostadjusts"":")
Dim response As dtoV_AccountingInventoryCostAdjustlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_AccountingInventoryCostAdjustlist)(s)
Return response.v_accountinginventorycostadjusts
End Function

''' <summary>
''' The whole array goes out as updatelist in a single request. The returned list is taken from the
''' deserialized reply, not from the dto array passed in, so callers that need the reply's values
''' must use the return value.
''' </summary>
Public Function UpdateV_AccountingInventoryCostAdjusts(ByVal dto() As dtoV_AccountingInventoryCostAdjust, ByVal ua As UserAuth) As List(Of dtoV_AccountingInventoryCostAdjust)
' dq is not assigned, so the update request carries only the rows and the auth.
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_accountinginventorycostadjusts/UpdateV_AccountingInventoryCostAdjusts",
.body = JsonConvert.SerializeObject(Request)
})
' Update replies are read with the same key and wrapper as reads, so one list type serves all
' three calls of the group.
Dim s As String = SendRequest(jsonparam, "v_accountinginventorycostadjusts"":")
Dim response As dtoV_AccountingInventoryCostAdjustlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_AccountingInventoryCostAdjustlist)(s)
Return response.v_accountinginventorycostadjusts
End Function

''' <summary>
''' Same query pattern, routed to /v_punchauditreports. The route segment, the SendRequest key and
''' the wrapper type must all name this collection, or the reply will not land in
''' v_punchauditreports.
''' </summary>
Public Function GetV_PunchAuditReports(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_PunchAuditReport)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_punchauditreports/GetV_PunchAuditReports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_punchauditreports"":")
Dim response As dtoV_PunchAuditReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_PunchAuditReportlist)(s)
Return response.v_punchauditreports
End Function

''' <summary>
''' The Id is a Decimal, and it is serialized as a JSON number inside the body text.
''' </summary>
Public Function GetV_PunchAuditReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_PunchAuditReport)
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_punchauditreports/GetV_PunchAuditReportWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_punchauditreports"":")
Dim response As dtoV_PunchAuditReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_PunchAuditReportlist)(s)
Return response.v_punchauditreports
End Function

''' <summary>
''' Whatever punch audit rows are passed in are sent in one call. An empty array still produces a
''' request with an empty updatelist.
''' </summary>
Public Function UpdateV_PunchAuditReports(ByVal dto() As dtoV_PunchAuditReport, ByVal ua As UserAuth) As List(Of dtoV_PunchAuditReport)
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_punchauditreports/UpdateV_PunchAuditReports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_punchauditreports"":")
Dim response As dtoV_PunchAuditReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_PunchAuditReportlist)(s)
Return response.v_punchauditreports
End Function

''' <summary>
''' Query wrapper for invoice locations. The route, key and wrapper follow the lowercase plural
''' naming used by most of the collections here.
''' </summary>
Public Function GetInvoiceLocs(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoInvoiceLoc)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/invoicelocs/GetInvoiceLocs",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "invoicelocs"":")
Dim response As dtoInvoiceLoclist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoInvoiceLoclist)(s)
Return response.invoicelocs
End Function

''' <summary>
''' Single-Id detail read for invoice locations. It returns the list from the reply, which may hold
''' more than one row.
''' </summary>
Public Function GetInvoiceLocWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoInvoiceLoc)
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/invoicelocs/GetInvoiceLocWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "invoicelocs"":")
Dim response As dtoInvoiceLoclist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoInvoiceLoclist)(s)
Return response.invoicelocs
End Function

''' <summary>
''' Sends invoice location rows as updatelist and returns the list parsed from the reply.
''' </summary>
Public Function UpdateInvoiceLocs(ByVal dto() As dtoInvoiceLoc, ByVal ua As UserAuth) As List(Of dtoInvoiceLoc)
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/invoicelocs/UpdateInvoiceLocs",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "invoicelocs"":")
Dim response As dtoInvoiceLoclist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoInvoiceLoclist)(s)
Return response.invoicelocs
End Function

''' <summary>
''' Query wrapper for gift card daily report rows. The DataQuery is passed through unchanged, so any
''' filtering it describes is applied on the other side of SendRequest.
''' </summary>
Public Function GetV_GiftCardDailyReports(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_GiftCardDailyReport)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_giftcarddailyreports/GetV_GiftCardDailyReports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_giftcarddailyreports"":")
Dim response As dtoV_GiftCardDailyReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardDailyReportlist)(s)
Return response.v_giftcarddailyreports
End Function

''' <summary>
''' Detail read for one gift card daily report Id. It uses the same reply key as the query form.
''' </summary>
Public Function GetV_GiftCardDailyReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_GiftCardDailyReport)
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_giftcarddailyreports/GetV_GiftCardDailyReportWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_giftcarddailyreports"":")
Dim response As dtoV_GiftCardDailyReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardDailyReportlist)(s)
Return response.v_giftcarddailyreports
End Function

''' <summary>
''' Batch update for gift card daily report rows. The dto array is serialized as-is inside the body
''' string.
''' </summary>
Public Function UpdateV_GiftCardDailyReports(ByVal dto() As dtoV_GiftCardDailyReport, ByVal ua As UserAuth) As List(Of dtoV_GiftCardDailyReport)
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_giftcarddailyreports/UpdateV_GiftCardDailyReports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_giftcarddailyreports"":")
Dim response As dtoV_GiftCardDailyReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardDailyReportlist)(s)
Return response.v_giftcarddailyreports
End Function

''' <summary>
''' Query wrapper for report sort parameters. It uses the same Request shape as the report
''' collections.
''' </summary>
Public Function GetReportSortParams(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoReportSortParam)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/reportsortparams/GetReportSortParams",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "reportsortparams"":")
Dim response As dtoReportSortParamlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoReportSortParamlist)(s)
Return response.reportsortparams
End Function

''' <summary>
''' Detail read for one report sort parameter Id.
''' </summary>
Public Function GetReportSortParamWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoReportSortParam)
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/reportsortparams/GetReportSortParamWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "reportsortparams"":")
Dim response As dtoReportSortParamlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoReportSortParamlist)(s)
Return response.reportsortparams
End Function

''' <summary>
''' Batch update for report sort parameters. The reply list is returned, not the input array.
''' </summary>
Public Function UpdateReportSortParams(ByVal dto() As dtoReportSortParam, ByVal ua As UserAuth) As List(Of dtoReportSortParam)
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/reportsortparams/UpdateReportSortParams",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "reportsortparams"":")
Dim response As dtoReportSortParamlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoReportSortParamlist)(s)
Return response.reportsortparams
End Function

''' <summary>
''' Query wrapper for house charge daily report rows.
''' </summary>
Public Function GetV_HouseChargeDailyReports(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_HouseChargeDailyReport)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_housechargedailyreports/GetV_HouseChargeDailyReports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_housechargedailyreports"":")
Dim response As dtoV_HouseChargeDailyReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_HouseChargeDailyReportlist)(s)
Return response.v_housechargedailyreports
End Function

''' <summary>
''' Detail read for one house charge daily report Id. The reply is parsed into the same list wrapper
''' as the query form.
''' </summary>
Public Function GetV_HouseChargeDailyReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_HouseChargeDailyReport)
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_housechargedailyreports/GetV_HouseChargeDailyReportWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_housechargedailyreports"":")
Dim response As dtoV_HouseChargeDailyReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_HouseChargeDailyReportlist)(s)
Return response.v_housechargedailyreports
End Function

''' <summary>
''' Batch update for house charge daily report rows, sent as one request.
''' </summary>
Public Function UpdateV_HouseChargeDailyReports(ByVal dto() As dtoV_HouseChargeDailyReport, ByVal ua As UserAuth) As List(Of dtoV_HouseChargeDailyReport)
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/v_housechargedailyreports/UpdateV_HouseChargeDailyReports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_housechargedailyreports"":")
Dim response As dtoV_HouseChargeDailyReportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_HouseChargeDailyReportlist)(s)
Return response.v_housechargedailyreports
End Function

''' <summary>
''' The route and key use imports, while the result is read from the importitems property of
''' dtoImportlist. That wrapper's JSON mapping therefore decides which reply key fills the list.
''' </summary>
Public Function GetImports(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoImport)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/imports/GetImports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "imports"":")
Dim response As dtoImportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoImportlist)(s)
' importitems is the property read here and in the other two import methods.
Return response.importitems
End Function

''' <summary>
''' Detail read for one import Id. It uses the same imports key and importitems property as
''' GetImports.
''' </summary>
Public Function GetImportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoImport)
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/imports/GetImportWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "imports"":")
Dim response As dtoImportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoImportlist)(s)
Return response.importitems
End Function

''' <summary>
''' Batch update for import rows. The returned list comes from importitems in the reply.
''' </summary>
Public Function UpdateImports(ByVal dto() As dtoImport, ByVal ua As UserAuth) As List(Of dtoImport)
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/imports/UpdateImports",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "imports"":")
Dim response As dtoImportlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoImportlist)(s)
Return response.importitems
End Function

''' <summary>
''' The route segment is spelled V_Dashboards with capitals, while the key passed to SendRequest
''' here is lowercase v_dashboards.
''' </summary>
Public Function GetV_Dashboards(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_Dashboard)
Dim Request = New Request() With {
.dq = dq,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/V_Dashboards/GetV_Dashboards",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "v_dashboards"":")
Dim response As dtoV_Dashboardlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_Dashboardlist)(s)
Return response.v_dashboards
End Function

''' <summary>
''' Detail read for one dashboard Id. It uses the same capitalised route as the query form.
''' </summary>
Public Function GetV_DashboardWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_Dashboard)
Dim Request = New RequestwithDetails() With {
.Id = Id,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/V_Dashboards/GetV_DashboardWithDetails",
.body = JsonConvert.SerializeObject(Request)
})
' This key is spelled V_Dashboards, differing only by case from the key in GetV_Dashboards. Anyone
' changing how SendRequest compares keys should check both dashboard spellings.
Dim s As String = SendRequest(jsonparam, "V_Dashboards"":")
Dim response As dtoV_Dashboardlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_Dashboardlist)(s)
Return response.v_dashboards
End Function

''' <summary>
''' Batch update for dashboard rows. It uses the capitalised key and returns the v_dashboards list
''' from the reply.
''' </summary>
Public Function UpdateV_Dashboards(ByVal dto() As dtoV_Dashboard, ByVal ua As UserAuth) As List(Of dtoV_Dashboard)
Dim Request = New Request() With {
.updatelist = dto,
.ua = ua
}
Dim jsonparam As String = JsonConvert.SerializeObject(New urlrequest() With {
.url = "/V_Dashboards/UpdateV_Dashboards",
.body = JsonConvert.SerializeObject(Request)
})
Dim s As String = SendRequest(jsonparam, "V_Dashboards"":")
Dim response As dtoV_Dashboardlist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_Dashboardlist)(s)
Return response.v_dashboards
End Function

End Class
