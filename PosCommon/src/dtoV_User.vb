Option Strict Off
Imports GalriVik

''' <summary>
''' Record of one user account with its settings. Serializable writes every private field, so
''' field names and types are the stored layout, and changing one breaks data written before.
''' </summary>
<System.Serializable()>
Public Class dtoV_User

    ''' <summary>
    ''' The record's key, held as a nullable Decimal, so Nothing is a separate state from 0 and
    ''' stays until a caller assigns a value.
    ''' </summary>
    Private m_UserId As Nullable(Of Decimal)

    Private m_Name As String

    ''' <summary>
    ''' Like the IDs, this is a nullable Decimal. Option Strict Off lets a caller assign text or a
    ''' Double here, and the conversion runs at the assignment, so text such as "x" throws
    ''' InvalidCastException at that point.
    ''' </summary>
    Private m_POS_Security_GP As Nullable(Of Decimal)

    ''' <summary>
    ''' Kept apart from Name; nothing here derives one from the other or checks either for
    ''' uniqueness.
    ''' </summary>
    Private m_UserName As String

    Private m_Change_Dt As Nullable(Of Date)

    ''' <summary>
    ''' Creat_BY, Mod_BY and Creat_DT are set separately, and setting one fills in none of the
    ''' others, so each audit value comes from the caller.
    ''' </summary>
    Private m_Creat_BY As String

    Private m_Mod_BY As String

    Private m_Creat_DT As Nullable(Of Date)

    ''' <summary>
    ''' Held as text rather than Boolean, so callers test it by string comparison, and a Nothing
    ''' value is not equal to "Y".
    ''' </summary>
    Private m_Activ_YN As String

    ''' <summary>
    ''' Separate from Email_Username_TX; nothing copies one into the other when either is set.
    ''' </summary>
    Private m_Email_TX As String

    ''' <summary>
    ''' Kept exactly as assigned, with no paired salt field like the login credentials have, and
    ''' written by serialization with every other field.
    ''' </summary>
    Private m_Email_Password_TX As String

    Private m_Address_TX As String

    Private m_City_TX As String

    Private m_State_TX As String

    ''' <summary>
    ''' Text rather than a number, so leading zeros survive: "02134" is stored as given, where a
    ''' Decimal would hold 2134.
    ''' </summary>
    Private m_Zip_TX As String

    Private m_Country_TX As String

    ''' <summary>
    ''' Nothing here keeps Hash_Tx and Salt_Tx consistent. The class neither computes nor compares
    ''' the hash, and setting one leaves the other unchanged.
    ''' </summary>
    Private m_Hash_Tx As String

    Private m_Salt_Tx As String

    ''' <summary>
    ''' A Nothing counter is not zero, because Nothing + 1 is still Nothing in VB. The counter
    ''' must be set to 0 before it can be incremented.
    ''' </summary>
    Private m_Fails_Nr As Nullable(Of Decimal)

    Private m_ChangeLoginPw_YN As String

    ''' <summary>
    ''' Text, so a value like "007" keeps its leading zeros and sorts as text rather than by number:
    ''' "10" comes before "9".
    ''' </summary>
    Private m_UserNum As String

    Private m_Ref_Password_CD As String

    ''' <summary>
    ''' Admin credentials mirror the login set field for field: hash, salt, fails, code, id and
    ''' change flag. Nothing here keeps the two sets in step.
    ''' </summary>
    Private m_AdminHash_Tx As String

    Private m_AdminSalt_Tx As String

    ''' <summary>
    ''' Same rule as Fails_Nr; this counter is separate and is never touched when Fails_Nr
    ''' changes.
    ''' </summary>
    Private m_AdminFails_Nr As Nullable(Of Decimal)

    Private m_AdminRef_Password_CD As String

    Private m_AdminUserPwId As Nullable(Of Decimal)

    Private m_ChangeAdminPw_YN As String

    ''' <summary>
    ''' The two phone numbers and their extensions are four separate strings; nothing joins a number
    ''' to its extension or checks the format.
    ''' </summary>
    Private m_Home_Phone As String

    Private m_Home_Extension As String

    Private m_Cell_Phone As String

    Private m_Cell_Extension As String

    ''' <summary>
    ''' A test such as If Store_ID = 3 gives Nothing, not False, when the field is Nothing, and If
    ''' treats that as False, so the branch is skipped as it would be for any other store.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Nothing ties Locked_YN to Locked_DT; setting one leaves the other as it was, so a caller
    ''' that locks or unlocks must set both.
    ''' </summary>
    Private m_Locked_YN As String

    Private m_Locked_DT As Nullable(Of Date)

    Private m_UserPwId As Nullable(Of Decimal)

    Private m_Warehouse_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' The twelve custom slots are numbered across kinds: 1 to 8 are dropdowns, 9, 10 and 12
    ''' are text, and 11 is a date. Renumbering a slot changes the serialized field name.
    ''' </summary>
    Private m_lblCustomDropdown1 As String

    Private m_lblCustomDropdown2 As String

    Private m_lblCustomDropdown3 As String

    Private m_lblCustomDropdown4 As String

    Private m_lblCustomDropdown5 As String

    Private m_lblCustomDropdown6 As String

    Private m_lblCustomDropdown7 As String

    Private m_lblCustomDropdown8 As String

    Private m_lblCustomText9 As String

    Private m_lblCustomText10 As String

    Private m_lblCustomDate11 As Nullable(Of Date)

    Private m_lblCustomText12 As String

    Private m_Card_No_TX As String

    Private m_Accounting_Link_ID As String

    ''' <summary>
    ''' Warehouse_Name_TX and Store_Name_TX are separate copies; changing Warehouse_ID or
    ''' Store_ID does not update them.
    ''' </summary>
    Private m_Warehouse_Name_TX As String

    Private m_Store_Name_TX As String

    ''' <summary>
    ''' Kept apart from Email_TX, so a caller that signs in with the address sets both fields
    ''' itself.
    ''' </summary>
    Private m_Email_Username_TX As String

    ''' <summary>
    ''' Stored as text. With Option Strict Off it converts to a number implicitly, and
    ''' non-numeric text throws InvalidCastException at that point.
    ''' </summary>
    Private m_Server_Port_TX As String

    Private m_Server_URL_TX As String

    ''' <summary>
    ''' Any string is kept; nothing here limits it to Y or N.
    ''' </summary>
    Private m_Use_SSL_YN As String

    Private m_Email_From_Display_TX As String

    Private m_Email_From_Name_TX As String

    Private m_Web_User_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' A text flag like the other _YN fields; setting it changes no other field.
    ''' </summary>
    Private m_RemoteMobileOrCloudUser_YN As String

    Private m_RequireLotTracking_YN As String

    ''' <summary>
    ''' Kept apart from Change_Dt; setting Change_Dt never updates this value.
    ''' </summary>
    Private m_OriginalChange_Dt As Nullable(Of Date)

    ''' <summary>
    ''' Never assigned in this class; callers must set it themselves.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Starts as False on construction and nothing here sets it. It is independent of IsDeleted, so
    ''' both can be True at once.
    ''' </summary>
    Private m_IsInserted As Boolean

    ''' <summary>
    ''' No setter here raises HasChanges, so callers must set it after an edit.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' Marks the record only; setting it clears no field and does not touch HasChanges or
    ''' IsInserted.
    ''' </summary>
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Stores whatever Guid it is given without creating one, so two records whose GUID was never
    ''' set hold equal values.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get

        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get

        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get

        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get

        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Passes the nullable value through unchanged. Reading .Value on a Nothing result throws
    ''' InvalidOperationException, so callers check HasValue first or use GetValueOrDefault.
    ''' </summary>
    Public Property UserId() As Nullable(Of Decimal)
        Get
            Return m_UserId
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_UserId = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return m_Name
        End Get

        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Public Property POS_Security_GP() As Nullable(Of Decimal)
        Get
            Return m_POS_Security_GP
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_POS_Security_GP = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return m_UserName
        End Get

        Set(ByVal value As String)
            m_UserName = value
        End Set
    End Property

    ''' <summary>
    ''' Comparing Change_Dt = OriginalChange_Dt gives Nothing when either side is Nothing, so an If
    ''' on it takes the Else branch even when both are Nothing. Nullable.Equals treats two Nothing
    ''' values as equal.
    ''' </summary>
    Public Property Change_Dt() As Nullable(Of Date)
        Get
            Return m_Change_Dt
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Change_Dt = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get

        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get

        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' A Date carries a Kind along with its ticks. Nothing here converts between local time and
    ''' UTC, so the value keeps whatever Kind the caller gave it.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get

        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get

        Set(ByVal value As String)
            m_Email_TX = value
        End Set
    End Property

    Public Property Email_Password_TX() As String
        Get
            Return m_Email_Password_TX
        End Get

        Set(ByVal value As String)
            m_Email_Password_TX = value
        End Set
    End Property

    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get

        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property

    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get

        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property

    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get

        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property

    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get

        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property

    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get

        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Spelled Hash_Tx here and Hash_TX in dtoV_UserAutoAuth; case-sensitive name matching
    ''' treats them as different.
    ''' </summary>
    Public Property Hash_Tx() As String
        Get
            Return m_Hash_Tx
        End Get

        Set(ByVal value As String)
            m_Hash_Tx = value
        End Set
    End Property

    Public Property Salt_Tx() As String
        Get
            Return m_Salt_Tx
        End Get

        Set(ByVal value As String)
            m_Salt_Tx = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Decimal, including negatives or fractions such as 1.5, and the getter
    ''' returns it unchanged, so any limit on the count is up to callers.
    ''' </summary>
    Public Property Fails_Nr() As Nullable(Of Decimal)
        Get
            Return m_Fails_Nr
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Fails_Nr = value
        End Set
    End Property

    Public Property ChangeLoginPw_YN() As String
        Get
            Return m_ChangeLoginPw_YN
        End Get

        Set(ByVal value As String)
            m_ChangeLoginPw_YN = value
        End Set
    End Property

    Public Property UserNum() As String
        Get
            Return m_UserNum
        End Get

        Set(ByVal value As String)
            m_UserNum = value
        End Set
    End Property

    Public Property Ref_Password_CD() As String
        Get
            Return m_Ref_Password_CD
        End Get

        Set(ByVal value As String)
            m_Ref_Password_CD = value
        End Set
    End Property

    Public Property AdminHash_Tx() As String
        Get
            Return m_AdminHash_Tx
        End Get

        Set(ByVal value As String)
            m_AdminHash_Tx = value
        End Set
    End Property

    Public Property AdminSalt_Tx() As String
        Get
            Return m_AdminSalt_Tx
        End Get

        Set(ByVal value As String)
            m_AdminSalt_Tx = value
        End Set
    End Property

    Public Property AdminFails_Nr() As Nullable(Of Decimal)
        Get
            Return m_AdminFails_Nr
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_AdminFails_Nr = value
        End Set
    End Property

    Public Property AdminRef_Password_CD() As String
        Get
            Return m_AdminRef_Password_CD
        End Get

        Set(ByVal value As String)
            m_AdminRef_Password_CD = value
        End Set
    End Property

    Public Property AdminUserPwId() As Nullable(Of Decimal)
        Get
            Return m_AdminUserPwId
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_AdminUserPwId = value
        End Set
    End Property

    Public Property ChangeAdminPw_YN() As String
        Get
            Return m_ChangeAdminPw_YN
        End Get

        Set(ByVal value As String)
            m_ChangeAdminPw_YN = value
        End Set
    End Property

    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get

        Set(ByVal value As String)
            m_Home_Phone = value
        End Set
    End Property

    Public Property Home_Extension() As String
        Get
            Return m_Home_Extension
        End Get

        Set(ByVal value As String)
            m_Home_Extension = value
        End Set
    End Property

    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get

        Set(ByVal value As String)
            m_Cell_Phone = value
        End Set
    End Property

    Public Property Cell_Extension() As String
        Get
            Return m_Cell_Extension
        End Get

        Set(ByVal value As String)
            m_Cell_Extension = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Locked_YN() As String
        Get
            Return m_Locked_YN
        End Get

        Set(ByVal value As String)
            m_Locked_YN = value
        End Set
    End Property

    Public Property Locked_DT() As Nullable(Of Date)
        Get
            Return m_Locked_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Locked_DT = value
        End Set
    End Property

    Public Property UserPwId() As Nullable(Of Decimal)
        Get
            Return m_UserPwId
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_UserPwId = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this leaves Store_ID as it was; nothing here checks that the warehouse and the
    ''' store agree.
    ''' </summary>
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Each custom dropdown slot holds a plain string, and nothing here checks its content against
    ''' any set of values.
    ''' </summary>
    Public Property lblCustomDropdown1() As String
        Get
            Return m_lblCustomDropdown1
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown1 = value
        End Set
    End Property

    Public Property lblCustomDropdown2() As String
        Get
            Return m_lblCustomDropdown2
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown2 = value
        End Set
    End Property

    Public Property lblCustomDropdown3() As String
        Get
            Return m_lblCustomDropdown3
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown3 = value
        End Set
    End Property

    Public Property lblCustomDropdown4() As String
        Get
            Return m_lblCustomDropdown4
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown4 = value
        End Set
    End Property

    Public Property lblCustomDropdown5() As String
        Get
            Return m_lblCustomDropdown5
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown5 = value
        End Set
    End Property

    Public Property lblCustomDropdown6() As String
        Get
            Return m_lblCustomDropdown6
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown6 = value
        End Set
    End Property

    Public Property lblCustomDropdown7() As String
        Get
            Return m_lblCustomDropdown7
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown7 = value
        End Set
    End Property

    Public Property lblCustomDropdown8() As String
        Get
            Return m_lblCustomDropdown8
        End Get

        Set(ByVal value As String)
            m_lblCustomDropdown8 = value
        End Set
    End Property

    Public Property lblCustomText9() As String
        Get
            Return m_lblCustomText9
        End Get

        Set(ByVal value As String)
            m_lblCustomText9 = value
        End Set
    End Property

    Public Property lblCustomText10() As String
        Get
            Return m_lblCustomText10
        End Get

        Set(ByVal value As String)
            m_lblCustomText10 = value
        End Set
    End Property

    ''' <summary>
    ''' The only custom slot typed as a date. Under Option Strict Off, assigning text converts it
    ''' using the current culture and throws InvalidCastException when the text can't be parsed.
    ''' </summary>
    Public Property lblCustomDate11() As Nullable(Of Date)
        Get
            Return m_lblCustomDate11
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_lblCustomDate11 = value
        End Set
    End Property

    Public Property lblCustomText12() As String
        Get
            Return m_lblCustomText12
        End Get

        Set(ByVal value As String)
            m_lblCustomText12 = value
        End Set
    End Property

    ''' <summary>
    ''' Text, so a number such as "0001234" keeps the leading zeros a numeric type would drop.
    ''' </summary>
    Public Property Card_No_TX() As String
        Get
            Return m_Card_No_TX
        End Get

        Set(ByVal value As String)
            m_Card_No_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other IDs this is text, so it is compared as a string, not as a number.
    ''' </summary>
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get

        Set(ByVal value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get

        Set(ByVal value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get

        Set(ByVal value As String)
            m_Store_Name_TX = value
        End Set
    End Property

    Public Property Email_Username_TX() As String
        Get
            Return m_Email_Username_TX
        End Get

        Set(ByVal value As String)
            m_Email_Username_TX = value
        End Set
    End Property

    Public Property Server_Port_TX() As String
        Get
            Return m_Server_Port_TX
        End Get

        Set(ByVal value As String)
            m_Server_Port_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Held as given and not parsed as a Uri here, so a malformed value only shows up where a
    ''' caller converts or uses it.
    ''' </summary>
    Public Property Server_URL_TX() As String
        Get
            Return m_Server_URL_TX
        End Get

        Set(ByVal value As String)
            m_Server_URL_TX = value
        End Set
    End Property

    Public Property Use_SSL_YN() As String
        Get
            Return m_Use_SSL_YN
        End Get

        Set(ByVal value As String)
            m_Use_SSL_YN = value
        End Set
    End Property

    Public Property Email_From_Display_TX() As String
        Get
            Return m_Email_From_Display_TX
        End Get

        Set(ByVal value As String)
            m_Email_From_Display_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from Email_From_Display_TX; neither one falls back to the other when it is empty or
    ''' Nothing.
    ''' </summary>
    Public Property Email_From_Name_TX() As String
        Get
            Return m_Email_From_Name_TX
        End Get

        Set(ByVal value As String)
            m_Email_From_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' A nullable Decimal like UserId but not linked to it; setting either leaves the other
    ''' unchanged.
    ''' </summary>
    Public Property Web_User_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_User_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Web_User_ID = value
        End Set
    End Property

    Public Property RemoteMobileOrCloudUser_YN() As String
        Get
            Return m_RemoteMobileOrCloudUser_YN
        End Get

        Set(ByVal value As String)
            m_RemoteMobileOrCloudUser_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Stored per user as text; nothing here reads it or changes any other field when it is set.
    ''' </summary>
    Public Property RequireLotTracking_YN() As String
        Get
            Return m_RequireLotTracking_YN
        End Get

        Set(ByVal value As String)
            m_RequireLotTracking_YN = value
        End Set
    End Property

    Public Property OriginalChange_Dt() As Nullable(Of Date)
        Get
            Return m_OriginalChange_Dt
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_OriginalChange_Dt = value
        End Set
    End Property
End Class
