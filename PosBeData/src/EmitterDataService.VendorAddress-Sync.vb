' Each method here sends one request to a remote service for one kind of record and turns the JSON
' reply into a typed list. A read by query fills a Request with the DataQuery and the user's
' UserAuth, a read by key fills a RequestwithDetails with the Decimal Id, and an update fills a
' Request's updatelist with the DTO array. In every method that object is serialized to compact
' JSON and stored as the body of a urlrequest along with the path; the urlrequest is serialized
' again, and the string goes to SendRequest. SendRequest also gets the list's JSON property name
' followed by a quote and a colon, and the reply is read through a matching list wrapper type.
Option Strict Off
Imports Newtonsoft.Json
Imports PosCommon
Imports GalriVik
Imports Newtonsoft.Json.Converters

Partial Public Class EmitterDataService

#Region "VendorAddress"

    ''' <summary>
    ''' Reads vendor addresses that match the DataQuery. The same steps, with different types and
    ''' names, are used by every method in this class part, so a change to the request layout has to
    ''' be made in all of them.
    ''' </summary>
    Public Function GetVendorAddresss(dq As DataQuery, ua As UserAuth) As List(Of dtoVendorAddress)
        ' Request carries both the query (dq) and the update list (updatelist); a read fills only
        ' dq, so updatelist stays at whatever default Request gives it.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        ' The urlrequest pairs the route with a body; the route is made of the plural resource
        ' segment and then the method name.
        Dim ur As New urlrequest()
        ur.url = "/vendoraddresss/GetVendorAddresss"
        ' The inner request is serialized first and held as a string. In the outer JSON, body is
        ' therefore an escaped string value and not a nested object, so the receiving side has to
        ' parse it a second time.
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        ' Formatting.None leaves no indentation or line breaks in either layer, which keeps the
        ' escaped inner JSON on one line.
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The literal "vendoraddresss"":" is the text vendoraddresss followed by a double quote
        ' and a colon, which is how that property name appears in the reply JSON. The wrapper's
        ' vendoraddresss member is read from the same reply, so the marker, the wrapper type and
        ' the member name must be renamed together. If the reply has no such property, the member
        ' keeps its default value, which is returned to the caller.
        Return JsonConvert.DeserializeObject(Of dtovendoraddresslist)(SendRequest(request, "vendoraddresss"":")).vendoraddresss
    End Function

    ''' <summary>
    ''' Gets the vendor address whose key is Id and returns it as a list. The reply uses the same
    ''' wrapper as the query read, so the caller must take the record from the list.
    ''' </summary>
    Public Function GetVendorAddressWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoVendorAddress)
        ' RequestwithDetails sends only Id and ua, with no DataQuery, so filtering by key is done
        ' entirely by the service.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/vendoraddresss/GetVendorAddressWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The vendoraddresss marker and wrapper are the same as in the query read, so both calls
        ' can share one reply shape.
        Return JsonConvert.DeserializeObject(Of dtovendoraddresslist)(SendRequest(request, "vendoraddresss"":")).vendoraddresss
    End Function

    ''' <summary>
    ''' Sends the dto array to be saved, then returns the list that the service sends back under
    ''' vendoraddresss, not the array passed in.
    ''' </summary>
    Public Function UpdateVendorAddresss(dto() As dtoVendorAddress, ua As UserAuth) As List(Of dtoVendorAddress)
        Dim r As New Request
        ' The array is sent as given; nothing here checks for an empty array or Nothing before it
        ' is serialized.
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/vendoraddresss/UpdateVendorAddresss"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtovendoraddresslist)(SendRequest(request, "vendoraddresss"":")).vendoraddresss
    End Function

#End Region


#Region "CustomerAddress"

    ''' <summary>
    ''' Reads customer addresses by DataQuery through the /customeraddresss route and the
    ''' customeraddresss reply property.
    ''' </summary>
    Public Function GetCustomerAddresss(dq As DataQuery, ua As UserAuth) As List(Of dtoCustomerAddress)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/customeraddresss/GetCustomerAddresss"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The customeraddresss marker has to match the dtocustomeraddresslist member read on the
        ' same line.
        Return JsonConvert.DeserializeObject(Of dtocustomeraddresslist)(SendRequest(request, "customeraddresss"":")).customeraddresss
    End Function

    ''' <summary>
    ''' Gets one customer address by its Decimal Id. The result comes back as a list in the same
    ''' customeraddresss wrapper as the query read.
    ''' </summary>
    Public Function GetCustomerAddressWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoCustomerAddress)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/customeraddresss/GetCustomerAddressWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtocustomeraddresslist)(SendRequest(request, "customeraddresss"":")).customeraddresss
    End Function

    ''' <summary>
    ''' Sends customer address DTOs for update and returns the list from the reply under
    ''' customeraddresss.
    ''' </summary>
    Public Function UpdateCustomerAddresss(dto() As dtoCustomerAddress, ua As UserAuth) As List(Of dtoCustomerAddress)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/customeraddresss/UpdateCustomerAddresss"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtocustomeraddresslist)(SendRequest(request, "customeraddresss"":")).customeraddresss
    End Function

#End Region


#Region "RefAddress"

    ''' <summary>
    ''' Reads ref addresses by DataQuery; the route segment, marker and wrapper member are all
    ''' spelled refaddresss.
    ''' </summary>
    Public Function GetRefAddresss(dq As DataQuery, ua As UserAuth) As List(Of dtoRefAddress)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/refaddresss/GetRefAddresss"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtorefaddresslist)(SendRequest(request, "refaddresss"":")).refaddresss
    End Function

    ''' <summary>
    ''' Gets a ref address by Id and returns it through the same dtorefaddresslist shape as the
    ''' query read.
    ''' </summary>
    Public Function GetRefAddressWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefAddress)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/refaddresss/GetRefAddressWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtorefaddresslist)(SendRequest(request, "refaddresss"":")).refaddresss
    End Function

    ''' <summary>
    ''' Sends ref address DTOs in updatelist and returns the refaddresss list that the service sends
    ''' back.
    ''' </summary>
    Public Function UpdateRefAddresss(dto() As dtoRefAddress, ua As UserAuth) As List(Of dtoRefAddress)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/refaddresss/UpdateRefAddresss"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtorefaddresslist)(SendRequest(request, "refaddresss"":")).refaddresss
    End Function

#End Region


#Region "ReceiveLocator"

    ''' <summary>
    ''' Reads receive locators by DataQuery through /receivelocators, reading the receivelocators
    ''' member of the reply wrapper.
    ''' </summary>
    Public Function GetReceiveLocators(dq As DataQuery, ua As UserAuth) As List(Of dtoReceiveLocator)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/receivelocators/GetReceiveLocators"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' Unlike the address sections, the plural name here has a single trailing s, and it is
        ' used unchanged in the route, the marker and the member.
        Return JsonConvert.DeserializeObject(Of dtoreceivelocatorlist)(SendRequest(request, "receivelocators"":")).receivelocators
    End Function

    ''' <summary>
    ''' Gets a receive locator by Id. Id is Decimal to match the other sections, so whole-number
    ''' keys have to be converted by callers.
    ''' </summary>
    Public Function GetReceiveLocatorWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoReceiveLocator)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/receivelocators/GetReceiveLocatorWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoreceivelocatorlist)(SendRequest(request, "receivelocators"":")).receivelocators
    End Function

    ''' <summary>
    ''' Sends receive locator DTOs for update and returns the receivelocators list from the reply.
    ''' </summary>
    Public Function UpdateReceiveLocators(dto() As dtoReceiveLocator, ua As UserAuth) As List(Of dtoReceiveLocator)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/receivelocators/UpdateReceiveLocators"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoreceivelocatorlist)(SendRequest(request, "receivelocators"":")).receivelocators
    End Function

#End Region


#Region "ItemLocation"

    ''' <summary>
    ''' Reads item locations by DataQuery; the route, marker and wrapper member all use
    ''' itemlocations.
    ''' </summary>
    Public Function GetItemLocations(dq As DataQuery, ua As UserAuth) As List(Of dtoItemLocation)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/itemlocations/GetItemLocations"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoitemlocationlist)(SendRequest(request, "itemlocations"":")).itemlocations
    End Function

    ''' <summary>
    ''' Gets an item location by Id through the details route, using the same wrapper as the query
    ''' read.
    ''' </summary>
    Public Function GetItemLocationWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoItemLocation)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/itemlocations/GetItemLocationWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoitemlocationlist)(SendRequest(request, "itemlocations"":")).itemlocations
    End Function

    ''' <summary>
    ''' Sends item location DTOs and returns the saved list that the service sends back under
    ''' itemlocations.
    ''' </summary>
    Public Function UpdateItemLocations(dto() As dtoItemLocation, ua As UserAuth) As List(Of dtoItemLocation)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/itemlocations/UpdateItemLocations"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoitemlocationlist)(SendRequest(request, "itemlocations"":")).itemlocations
    End Function

#End Region


#Region "AccountSet"

    ''' <summary>
    ''' Reads account sets by DataQuery through /accountsets, reading the accountsets member of
    ''' dtoaccountsetlist.
    ''' </summary>
    Public Function GetAccountSets(dq As DataQuery, ua As UserAuth) As List(Of dtoAccountSet)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountsets/GetAccountSets"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountsetlist)(SendRequest(request, "accountsets"":")).accountsets
    End Function

    ''' <summary>
    ''' Gets an account set by Id. An Id that matches nothing yields whatever the service puts under
    ''' accountsets, which is passed on as it comes.
    ''' </summary>
    Public Function GetAccountSetWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoAccountSet)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountsets/GetAccountSetWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountsetlist)(SendRequest(request, "accountsets"":")).accountsets
    End Function

    ''' <summary>
    ''' Sends account set DTOs for update and returns the accountsets list from the reply.
    ''' </summary>
    Public Function UpdateAccountSets(dto() As dtoAccountSet, ua As UserAuth) As List(Of dtoAccountSet)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountsets/UpdateAccountSets"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountsetlist)(SendRequest(request, "accountsets"":")).accountsets
    End Function

#End Region


#Region "AccountingItem"

    ''' <summary>
    ''' Reads accounting items by DataQuery; the names in route, marker and wrapper are all
    ''' accountingitems.
    ''' </summary>
    Public Function GetAccountingItems(dq As DataQuery, ua As UserAuth) As List(Of dtoAccountingItem)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingitems/GetAccountingItems"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingitemlist)(SendRequest(request, "accountingitems"":")).accountingitems
    End Function

    ''' <summary>
    ''' Gets an accounting item by Id through the accountingitems details route.
    ''' </summary>
    Public Function GetAccountingItemWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoAccountingItem)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingitems/GetAccountingItemWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingitemlist)(SendRequest(request, "accountingitems"":")).accountingitems
    End Function

    ''' <summary>
    ''' Sends accounting item DTOs and returns the list read from the reply's accountingitems
    ''' property.
    ''' </summary>
    Public Function UpdateAccountingItems(dto() As dtoAccountingItem, ua As UserAuth) As List(Of dtoAccountingItem)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingitems/UpdateAccountingItems"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingitemlist)(SendRequest(request, "accountingitems"":")).accountingitems
    End Function

#End Region


#Region "ItemVendor"

    Public Function GetItemVendors(dq As DataQuery, ua As UserAuth) As List(Of dtoItemVendor)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/itemvendors/GetItemVendors"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoitemvendorlist)(SendRequest(request, "itemvendors"":")).itemvendors
    End Function

    Public Function GetItemVendorWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoItemVendor)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/itemvendors/GetItemVendorWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoitemvendorlist)(SendRequest(request, "itemvendors"":")).itemvendors
    End Function

    Public Function UpdateItemVendors(dto() As dtoItemVendor, ua As UserAuth) As List(Of dtoItemVendor)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/itemvendors/UpdateItemVendors"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoitemvendorlist)(SendRequest(request, "itemvendors"":")).itemvendors
    End Function

#End Region


#Region "Accounting_Account"

    ''' <summary>
    ''' Reads Accounting_Account records by DataQuery. The route keeps the underscore and uses lower
    ''' case (accounting_accounts), and the marker and wrapper member use the same spelling.
    ''' </summary>
    Public Function GetAccounting_Accounts(dq As DataQuery, ua As UserAuth) As List(Of dtoAccounting_Account)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accounting_accounts/GetAccounting_Accounts"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The marker accounting_accounts followed by a quote and colon has to keep the underscore
        ' so that it matches the property that the wrapper reads.
        Return JsonConvert.DeserializeObject(Of dtoaccounting_accountlist)(SendRequest(request, "accounting_accounts"":")).accounting_accounts
    End Function

    ''' <summary>
    ''' Gets one Accounting_Account by Id and returns it in the accounting_accounts list wrapper.
    ''' </summary>
    Public Function GetAccounting_AccountWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoAccounting_Account)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accounting_accounts/GetAccounting_AccountWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccounting_accountlist)(SendRequest(request, "accounting_accounts"":")).accounting_accounts
    End Function

    ''' <summary>
    ''' Sends Accounting_Account DTOs for update and returns the accounting_accounts list from the
    ''' reply.
    ''' </summary>
    Public Function UpdateAccounting_Accounts(dto() As dtoAccounting_Account, ua As UserAuth) As List(Of dtoAccounting_Account)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accounting_accounts/UpdateAccounting_Accounts"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccounting_accountlist)(SendRequest(request, "accounting_accounts"":")).accounting_accounts
    End Function

#End Region


#Region "AccountingEntry"

    ''' <summary>
    ''' Reads accounting entries by DataQuery; the plural is spelled accountingentrys in the route,
    ''' the marker and the member.
    ''' </summary>
    Public Function GetAccountingEntrys(dq As DataQuery, ua As UserAuth) As List(Of dtoAccountingEntry)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingentrys/GetAccountingEntrys"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingentrylist)(SendRequest(request, "accountingentrys"":")).accountingentrys
    End Function

    ''' <summary>
    ''' Gets an accounting entry by Id through the accountingentrys details route.
    ''' </summary>
    Public Function GetAccountingEntryWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoAccountingEntry)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingentrys/GetAccountingEntryWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingentrylist)(SendRequest(request, "accountingentrys"":")).accountingentrys
    End Function

    ''' <summary>
    ''' Sends accounting entry DTOs in updatelist and returns the accountingentrys list that the
    ''' service sends back.
    ''' </summary>
    Public Function UpdateAccountingEntrys(dto() As dtoAccountingEntry, ua As UserAuth) As List(Of dtoAccountingEntry)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingentrys/UpdateAccountingEntrys"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingentrylist)(SendRequest(request, "accountingentrys"":")).accountingentrys
    End Function

#End Region


#Region "AccountingBatch"

    ''' <summary>
    ''' Reads accounting batches by DataQuery; the plural accountingbatchs is used the same way in
    ''' all three places.
    ''' </summary>
    Public Function GetAccountingBatchs(dq As DataQuery, ua As UserAuth) As List(Of dtoAccountingBatch)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingbatchs/GetAccountingBatchs"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingbatchlist)(SendRequest(request, "accountingbatchs"":")).accountingbatchs
    End Function

    ''' <summary>
    ''' Gets an accounting batch by Id and returns it inside the accountingbatchs list wrapper.
    ''' </summary>
    Public Function GetAccountingBatchWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoAccountingBatch)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingbatchs/GetAccountingBatchWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingbatchlist)(SendRequest(request, "accountingbatchs"":")).accountingbatchs
    End Function

    ''' <summary>
    ''' Sends accounting batch DTOs for update and returns the list from the reply's
    ''' accountingbatchs property.
    ''' </summary>
    Public Function UpdateAccountingBatchs(dto() As dtoAccountingBatch, ua As UserAuth) As List(Of dtoAccountingBatch)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingbatchs/UpdateAccountingBatchs"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingbatchlist)(SendRequest(request, "accountingbatchs"":")).accountingbatchs
    End Function

#End Region


#Region "AccountingDept"

    ''' <summary>
    ''' Reads accounting departments by DataQuery through /accountingdepts, reading the
    ''' accountingdepts member.
    ''' </summary>
    Public Function GetAccountingDepts(dq As DataQuery, ua As UserAuth) As List(Of dtoAccountingDept)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingdepts/GetAccountingDepts"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingdeptlist)(SendRequest(request, "accountingdepts"":")).accountingdepts
    End Function

    ''' <summary>
    ''' Gets an accounting department by Id through the accountingdepts details route.
    ''' </summary>
    Public Function GetAccountingDeptWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoAccountingDept)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingdepts/GetAccountingDeptWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingdeptlist)(SendRequest(request, "accountingdepts"":")).accountingdepts
    End Function

    ''' <summary>
    ''' Sends accounting department DTOs and returns the saved list from the reply under
    ''' accountingdepts.
    ''' </summary>
    Public Function UpdateAccountingDepts(dto() As dtoAccountingDept, ua As UserAuth) As List(Of dtoAccountingDept)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/accountingdepts/UpdateAccountingDepts"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoaccountingdeptlist)(SendRequest(request, "accountingdepts"":")).accountingdepts
    End Function

#End Region


#Region "V_UserStartingCash"

    ''' <summary>
    ''' Reads V_UserStartingCash records by DataQuery. The route and the reply property are the
    ''' lower-case form v_userstartingcashs, while the DTO type keeps its mixed case.
    ''' </summary>
    Public Function GetV_UserStartingCashs(dq As DataQuery, ua As UserAuth) As List(Of dtoV_UserStartingCash)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/v_userstartingcashs/GetV_UserStartingCashs"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' dtov_userstartingcashlist exposes v_userstartingcashs, and the marker sent alongside is
        ' that same name followed by a quote and colon.
        Return JsonConvert.DeserializeObject(Of dtov_userstartingcashlist)(SendRequest(request, "v_userstartingcashs"":")).v_userstartingcashs
    End Function

    ''' <summary>
    ''' Gets one V_UserStartingCash record by Id and returns it as a list in the same wrapper.
    ''' </summary>
    Public Function GetV_UserStartingCashWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_UserStartingCash)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/v_userstartingcashs/GetV_UserStartingCashWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtov_userstartingcashlist)(SendRequest(request, "v_userstartingcashs"":")).v_userstartingcashs
    End Function

    ''' <summary>
    ''' Sends V_UserStartingCash DTOs through the update route and returns the v_userstartingcashs
    ''' list from the reply.
    ''' </summary>
    Public Function UpdateV_UserStartingCashs(dto() As dtoV_UserStartingCash, ua As UserAuth) As List(Of dtoV_UserStartingCash)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/v_userstartingcashs/UpdateV_UserStartingCashs"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtov_userstartingcashlist)(SendRequest(request, "v_userstartingcashs"":")).v_userstartingcashs
    End Function

#End Region


#Region "Sync"

    ''' <summary>
    ''' Reads sync records by DataQuery through /syncs, reading the syncs member of dtosynclist.
    ''' </summary>
    Public Function GetSyncs(dq As DataQuery, ua As UserAuth) As List(Of dtoSync)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/syncs/GetSyncs"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The marker "syncs"":" is the shortest in this class part. It still follows the same
        ' form: the property name, then a quote, then a colon.
        Return JsonConvert.DeserializeObject(Of dtosynclist)(SendRequest(request, "syncs"":")).syncs
    End Function

    ''' <summary>
    ''' Gets a sync record by Id through the syncs details route and returns it in the dtosynclist
    ''' wrapper.
    ''' </summary>
    Public Function GetSyncWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoSync)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim ur As New urlrequest()
        ur.url = "/syncs/GetSyncWithDetails"
        ur.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim request As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtosynclist)(SendRequest(request, "syncs"":")).syncs
    End Function

#End Region

End Class
