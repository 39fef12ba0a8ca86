Imports BaseDataModel
Imports GalriVik.DataModel
Imports Newtonsoft.Json
Imports System.IO
Imports System.ServiceModel

''' <summary>
''' Defines the methods exposed by the POS web service.  This includes methods for uploading pos sales
''' and querying the store database for updates since a pos last synchronized.  
''' </summary>
''' <remarks>
''' If you want to expose a new method from this interface, add the OperationContractAttribute to the method in the
''' interface and then implement the method in <see cref="PosService"/>.
''' </remarks>
<ServiceContract(Namespace:="")> _
Public Interface IPosService

    ' All returning tables must be serialized as DataSet or ByteHelper for IIS if the structure is to be preserved

    ''' <summary>
    ''' Gets rows from the stuff_we_sell table that have currin_tx greater than pc.PosLastUpdate
    ''' </summary>
    ''' <param name="pc">Contains the user name, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetStuffWeSellUpdates(pc As PosUpdateCriteria) As ByteHelper

    ''' <summary>
    ''' Gets rows from the ItemOption, ItemOptionGroup, or ItemOptionGroupDtl tables that have currin_tx greater than pc.PosLastUpdate
    ''' </summary>
    ''' <param name="pc">Contains the user name, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset with the ItemOption (table 0), ItemOptionGroup (table 1), and ItemOptionGroupDtl (table 2) tables.</returns>
    ''' <remarks>
    ''' The ItemOptionGroup and ItemOptionGroupDtl tables are populated with all the rows they contain, while the ItemOption rows
    ''' contain only the rows that have currin_tx greater than pc.PosLastUpdate
    ''' </remarks>
    <OperationContract()> _
    Function GetItemOptionsUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetUpcUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetUserUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetPriceUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetPriceUpdatesAllStores(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetKeyMapUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetPosSettingUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetSubMenuUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetTaxUpdates(pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetSale(pc As PosUpdateCriteria, SaleStoreId As Integer, PosSaleNr As Integer, SaleDate As Date, RegNo As Integer) As dtoPosSale

    <OperationContract()> _
    Function GetSaleForReturn(pc As PosUpdateCriteria, SaleStoreId As Integer, PosSaleNr As Integer, SaleDate As Date, RegNo As Integer) As dtoPosSale

    <OperationContract()> _
    Function GetLowestPriceForReturn(pc As PosUpdateCriteria, swsId As Integer) As Decimal

    <OperationContract()> _
    Function GetGiftCardAuth(puc As PosUpdateCriteria, CardNo As String, AuthAmnt As Decimal, StoreId As Integer) As AuthResult

    <OperationContract()> _
    Function GetHouseChargeAuth(puc As PosUpdateCriteria, CardNo As String, AuthAmnt As Decimal, StoreId As Integer, OverrideCredit As Boolean) As AuthResult

    <OperationContract()> _
    Function GetHouseChargeInfo(puc As PosUpdateCriteria, CardNo As String) As HouseChargeInfo

    <OperationContract()> _
    Function IsCheckValid(puc As PosUpdateCriteria, CheckTx As String) As Boolean

    <OperationContract()> _
    Function GetLoginAuth(puc As PosUpdateCriteria, dto As dtoPosCshrTime) As dtoPosCshrTime

    <OperationContract()> _
    Sub LogOff(puc As PosUpdateCriteria, dto As dtoPosCshrTime)

    <OperationContract()> _
    Function UploadCashierLog(bh As ByteHelper, pc As PosUpdateCriteria) As ByteHelper

    <OperationContract()> _
    Function GetCurrentUTCDateTime() As Date

    <OperationContract()> _
    Sub UploadSalesSummary(pc As PosUpdateCriteria, SalesSumAMnt As Decimal, SalesDt As Date, UserID As Integer)

    <OperationContract()> _
    Function UploadSales(bh As ByteHelper, pc As PosUpdateCriteria) As List(Of Integer)

    ''' <summary>
    ''' Gets rows from the mix_match table that have currin_tx greater than pc.PosLastUpdate
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetMixMatchUpdates(pc As PosUpdateCriteria) As ByteHelper

    ''' <summary>
    ''' Gets rows from the mix_match_criteria table that have currin_tx greater than pc.PosLastUpdate
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetMixMatchCriteriaUpdates(pc As PosUpdateCriteria) As ByteHelper

    ''' <summary>
    ''' Gets rows from the mix_match_criteria_dtl table that have currin_tx greater than pc.PosLastUpdate
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetMixMatchCriteriaDtlUpdates(pc As PosUpdateCriteria) As ByteHelper

    ''' <summary>
    ''' Gets rows from the customer table that have currin_tx greater than the given time.
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetCustomerUpdates(pc As PosUpdateCriteria) As ByteHelper

    ''' <summary>
    ''' Gets the rows from the cust_x_cd that have currin_tx greater than the given time.
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetCustomerCardUpdates(pc As PosUpdateCriteria) As ByteHelper

    ''' <summary>
    ''' Gets the entire Ref_Discount_Level Table
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetRef_Discount_LevelUpdates(pc As PosUpdateCriteria) As ByteHelper


#Disable Warning IDE1006 ' Naming Styles
    <OperationContract()> _
    Function GetPosCustGroups(pc As PosUpdateCriteria) As ByteHelper
#Enable Warning IDE1006 ' Naming Styles


    ''' <summary>
    ''' Returns data from the department table that has been updated since the last update.  This information is used
    ''' to build the top level categories in the Pos system.
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetDepartments(pc As PosUpdateCriteria) As ByteHelper


    ''' <summary>
    ''' Returns data from the stuff_we_sell table that match the search criteria in the given parameters.  If a
    ''' parameter is empty or null, it is ignored.  If no stuff_we_sell records match, no table is returned.
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <param name="Dept_ID">The parent department of the item</param>
    ''' <param name="Name">The name (or part of a name) of the item</param>
    ''' <param name="Style">The style number of the item</param>
    ''' <param name="Mfg">The manufactur ID of the item</param>
    ''' <param name="Size">The size (or part of a size) of the item</param>
    ''' <param name="Price">The price of the item</param>
    ''' <param name="Store">The ID of the current store</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function SearchItems(pc As PosUpdateCriteria, Dept_ID As Integer, Name As String, Style As String, Mfg As String, Size As String, Price As Decimal, Store As String) As ByteHelper


    ''' <summary>
    ''' Returns all stuff_we_sell records that match the <paramref name="SearchPhrase"/>.  The <paramref name="SearchPhrase"/>
    ''' is inserted directly into a WHERE clause, so it can reference any field and use SQL syntax.
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <param name="SearchPhrase">The search criteria</param>
    ''' <param name="Store">The ID of the current store</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function SearchItemsWithSearchPhrase(pc As PosUpdateCriteria, SearchPhrase As String, Store As String) As ByteHelper


    ''' <summary>
    ''' Returns data from the sale table that match the given criteria
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <param name="PosSaleNo">The pos sale number of the sale</param>
    ''' <param name="StartDate">The earliest sale date allowed</param>
    ''' <param name="EndDate">The latest sale date allowed</param>
    ''' <param name="StoreID">The ID of the current store</param>
    ''' <param name="CustID">The customer ID of the sale</param>
    ''' <param name="CustName">The name on the invoice</param>
    ''' <param name="SaleType">If not empty, "SAL" for a sale or "RET" for a return</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function SearchSales(pc As PosUpdateCriteria, PosSaleNo As String, StartDate As Date, EndDate As Date,
                         StoreID As String, CustID As String, CustName As String, SaleType As String) As ByteHelper

    ''' <summary>
    ''' Returns data from the cust_xref table that match the given parameters.  If the parameter is an empty string, it is ignored.
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function GetStores(pc As PosUpdateCriteria) As ByteHelper


    ''' <summary>
    ''' Add a new customer to the cust_xref table and returns the new CUrrNo value.
    ''' </summary>
    ''' <returns>An encapsulated dataset</returns>
    <OperationContract()> _
    Function AddCustomer(pc As PosUpdateCriteria, FirstName As String, MI_TX As String, LastName As String, CompanyName As String, Address As String, City As String, State As String, ZipCode As String, Phone As String, Email As String, CardNo As String, Emp_ID As Integer) As Integer

    ''' <summary>
    ''' Puts a new RegBal record on the table
    ''' </summary>
    ''' <returns>void</returns>
    <OperationContract()> _
    Sub UploadRegisterBalancing(pc As PosUpdateCriteria, CashAmnt As Decimal, CheckAmnt As Decimal, UserId As Integer, RegBalDate As DateTime)

    ''' <summary>
    ''' Gets the RegBal Amount for the user and date given.  Used to pre-load amounts entered in for registers.  This will prevent data from being entered on two registers in for the same user and date
    ''' </summary>
    ''' <returns>Decimal amount on the register</returns>
    <OperationContract()> _
    Function GetRegBalAmount(pc As PosUpdateCriteria, PayCd As String, UserId As Integer, RegBalDate As DateTime) As Decimal


    ''' <summary>
    ''' Returns table of subheaders not hidden, updated after last update time of caller
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset containing the updated subheaders</returns>
    ''' <remarks>
    ''' When a subheader is hidden, the super header or another subheader is expected to take its place.
    ''' </remarks>
    <OperationContract()> _
    Function GetSubMenuHeaderUpdates(pc As PosUpdateCriteria) As ByteHelper

    ''' <summary>
    ''' Gets all the Ref_Files records that are posFiles to be used with "GetFileData(int fileID)"
    ''' </summary>
    ''' <param name="pc">Contains the ID, store ID, and last update time</param>
    ''' <returns>An encapsulated dataset containing the requested file data</returns>
    ''' <remarks>
    ''' When an occasional problem happens this function can open the file and get the data that is needed by GalriVik.CheckUpdate()
    ''' </remarks>
    <OperationContract()> _
    Function GetRef_FilesUpdates(pc As PosUpdateCriteria) As ByteHelper


    ''' <summary>
    ''' Test to return the service version
    ''' </summary>
    ''' <returns>Service Version</returns>
    <OperationContract()> _
    Function GetVersion() As Integer

#Disable Warning IDE1006 ' Naming Styles
    <OperationContract()> _
    Function GetSelfCheck() As String
#Enable Warning IDE1006 ' Naming Styles

    <OperationContract()> _
    Function GetRef_PymtUpdates(pc As PosUpdateCriteria) As ByteHelper
End Interface

Public Structure SYSTEMTIME
    ''' <summary>
    ''' Copy of receiveed system time on 4/13/17
    ''' </summary>
    ''' <remarks>
    ''' We can't use the one in DataModel and PosService because there has been no build
    ''' of either library since 3/16/16 that loads and WCf service cannot find this copy
    ''' until we can test a build with the UpdateService Proxy.
    ''' I think we should also move this to Dto)PosSale.vb as it is only referenced there
    ''' </remarks>
    Public wYear As Short
    Public wMonth As Short
    Public wDayOfWeek As Short
    Public wDay As Short
    Public wHour As Short
    Public wMinute As Short
    Public wSecond As Short
    Public wMilliseconds As Short
End Structure
