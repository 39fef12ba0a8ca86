' Plain data-transfer classes made only of auto-implemented properties, with no methods,
' validation or shared state. Several classes simply wrap a list of PosCommon records.
' TransactionsResponse groups Transaction records with a count and a Messages block holding result
' codes and texts. Other classes carry store settings, user rows, token details, queue positions
' and requests that pair a DataQuery, key or update text with a UserAuth.
Imports GalriVik
Imports PosCommon
Imports FileHelpers
Imports System.Net.Http

Public Class dtowarehouselist

    Public Property warehouses As List(Of PosCommon.dtoWarehouse)

End Class
Public Class dtowarehouselocationlist

    Public Property warehouselocations As List(Of PosCommon.dtoWarehouseLocation)

End Class
Public Class dtowebtagslist

    Public Property webtagss As List(Of PosCommon.dtoWebTags)

End Class
Public Class dtowebvariantslist

    Public Property webvariantss As List(Of PosCommon.dtoWebVariants)

End Class
''' <summary>
''' totalNumInResultSet is set separately from the transactions list, and nothing here ties it to
''' that list's Count, so the two can differ.
''' </summary>
Public Class TransactionsResponse
    Public Property transactions As List(Of Transaction)
    Public Property totalNumInResultSet As Integer
    Public Property messages As Messages
End Class


Public Class Transaction
    Public Property transId As String
    Public Property submitTimeUTC As String
    Public Property submitTimeLocal As String
    Public Property transactionStatus As String
    Public Property invoiceNumber As String
    Public Property accountType As String
    Public Property accountNumber As String
    ''' <summary>
    ''' settleAmount is the only numeric field in Transaction; submit times and status stay as
    ''' strings and are not parsed here.
    ''' </summary>
    Public Property settleAmount As Decimal
    Public Property marketType As String
    Public Property product As String
End Class

Public Class Messages
    Public Property resultCode As String
    Public Property message As List(Of MessagesMessage)
End Class

Public Class MessagesMessage
    Public Property code As String
    Public Property text As String
End Class
Public Class AuthStore

    ''' <summary>
    ''' store_id is a non-nullable Decimal, so an unset value reads as 0, whereas the ids in
    ''' dtopostgresUserData are nullable and read as Nothing when unset.
    ''' </summary>
    Public Property store_id As Decimal
    Public Property name_tx As String
    Public Property sl_license_key_tx As String
    Public Property sl_version_tx As String
    Public Property sl_cloud_api_version_tx As String
    Public Property sl_cloud_api_url_tx As String
    Public Property api_key_tx As String
    ''' <summary>
    ''' Fields ending in _yn are Strings rather than Booleans, and this class does not restrict
    ''' which values they hold.
    ''' </summary>
    Public Property downloaded_yn As String
    Public Property downloaded_dt As Date?
    Public Property creat_dt As Date?
    Public Property creat_by As String
    Public Property mod_dt As Date?
    Public Property mod_by As String
    Public Property activ_yn As String
    Public Property version_update_dt As Date?
    Public Property notes_tx As String
    Public Property mongodb_username_tx As String
    Public Property mongodb_password_tx As String
    Public Property mongodb_server_tx As String
    Public Property mongodb_db_name_tx As String

End Class
Public Class jwttoken
    Public Property User_ID As Decimal
    Public Property username_tx As String
    Public Property token_id As Decimal
    Public Property refreshtoken As String
    Public Property exp As Int32
End Class
Public Class message

    Public Property clientid As String
    Public Property messagetype As String
    Public Property Number As Long
    Public Property responsenumber As Int32
    Public Property totalresponses As Int32
    Public Property value As String

End Class


''' <summary>
''' IsInserted, HasChanges and IsDeleted are independent Booleans, so this class does not stop a row
''' from having several of them set at once.
''' </summary>
Public Class dtopostgresUserData

    Public Property IsInserted As Boolean
    Public Property HasChanges As Boolean
    Public Property IsDeleted As Boolean
    Public Property user_id As Decimal?

    Public Property username_tx As String


    Public Property hash_tx As String


    Public Property store_id As Decimal?

    Public Property master_user_id As Decimal?

    Public Property last_login_at As Date?

    Public Property force_change_pass As String


    Public Property creat_dt As Date?


    Public Property creat_by As String


    Public Property mod_dt As Date?


    Public Property mod_by As String


    Public Property activ_yn As String


    Public Property user_type_cd As String

End Class
''' <summary>
''' last is an Int32, while message.Number is a Long.
''' </summary>
Public Class queueindex
    Public Property Id As String
    Public Property last As Int32
End Class
Public Class RequestUpdate
    Public Property updatejson As String
    Public Property ua As UserAuth
End Class
Public Class Request
    Public Property dq As DataQuery
    Public Property ua As UserAuth
    Public Property key As String
    ''' <summary>
    ''' updatelist is an untyped Array, so its element type is not checked when it is assigned.
    ''' </summary>
    Public Property updatelist As Array
End Class
Public Class RequestwithDetails
    Public Property Id As String
    Public Property key As String
    Public Property ua As UserAuth
End Class
