''' <summary>
''' Holds one user record, together with that user's password entries, as a plain object marked
''' Serializable, so the runtime serializer can copy all of its private fields. Each public property
''' reads and writes its own private field with no checks, conversions or side effects, so whatever
''' a caller stores comes back unchanged. The DtoGUID and the three Boolean flags are not column
''' values. They let code that keeps arrays of these objects tell instances apart and mark each one
''' as inserted, changed or deleted. No member here sets those flags, so the caller that edits a
''' user is responsible for keeping them accurate.
''' </summary>
<Serializable()> _
  Public Class dtoUser
    ''' <summary>
    ''' Child password rows for this user. The field stays Nothing until a caller assigns an array,
    ''' and because arrays are reference types the getter hands back the same array object, so
    ''' changing an element through it changes this dto.
    ''' </summary>
    Private m_UserPws As dtoUserPassword()
    ''' <summary>
    ''' Most column-backed value fields from here on use Nullable types, so a column that was never
    ''' loaded or set reads as Nothing rather than as zero or the minimum date.
    ''' </summary>
    Private m_UserId As System.Nullable(Of Decimal)
    Private m_Name As String
    Private m_POS_Security_GP As System.Nullable(Of Decimal)
    Private m_UserName As String
    Private m_Email_TX As String
    Private m_UserNum As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Flag columns ending in YN are plain strings; the column comments give them a length of one,
    ''' but nothing in this class checks the length or limits which characters are stored.
    ''' </summary>
    Private m_Locked_YN As String
    Private m_Locked_DT As System.Nullable(Of Date)
    Private m_Change_Dt As System.Nullable(Of Date)
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Bill_Breakdown_ID As System.Nullable(Of Decimal)
    Private m_Use_Default_Starting_Cash_YN As String
    Private m_StoreLiveCloud_User_ID As System.Nullable(Of Decimal)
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
    Private m_Last_Sync_DT As Nullable(Of Date)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    Private m_Email_Username_TX As String
    Private m_Server_Port_TX As String
    Private m_Server_URL_TX As String
    Private m_Use_SSL_YN As String
    Private m_Email_Password_TX As String
    Private m_Web_User_ID As System.Nullable(Of Decimal)
    Private m_Email_From_Display_TX As String
    Private m_Email_From_Name_TX As String
    Private m_RemoteMobileOrCloudUser_YN As String
    Private m_ChangePasswordOnLogin_YN As String
    Private m_RequireLotTracking_YN As String
    Private m_Lot_DT As Nullable(Of Date)
    Private m_Daily_Lot_NR As Nullable(Of Decimal)
    Private m_OriginalChange_Dt As System.Nullable(Of Date)
    ''' <summary>
    ''' The key and the three tracking flags start at their type defaults (False for each flag) and
    ''' travel with every other field when the object is serialized.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property UserPws() As dtoUserPassword()
        Get
            Return m_UserPws
        End Get
        Set(value As dtoUserPassword())
            ' Assigning replaces the whole array reference; rows already held are not merged with
            ' the new ones.
            m_UserPws = value
        End Set
    End Property

    ' Client Specific 
    Public Property DtoGUID As Guid
        Get
            ' Nothing in this class assigns this key, so a caller has to set it before using it to
            ' tell instances apart.
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property


    ' These 3 are for when you are adding a dto to a dto array
    Public Property IsInserted As Boolean
        Get
            ' No member of this class reads this flag, so its meaning lives entirely in the code
            ' that manages the array.
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            ' Setting any column property below does not flip this flag; a caller that edits a
            ' value has to set it as well if later code reads it.
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            ' Only a marker: setting it clears no fields and removes nothing from any array, so
            ' the dto keeps all its values after being flagged.
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <sumary>
    ''' Table:  Users
    ''' Type:  Decimal
    ''' Nullable:  False
    ''' Len:  0
    ''' Decimals:  0
    ''' Autogenerated:  False
    ''' </sumary>
    Public Property UserId() As System.Nullable(Of Decimal)
        Get
            ' The column comment says Nullable False, yet the property type accepts Nothing, so a
            ' dto built in memory can carry no id; this class does not enforce the column rule.
            Return m_UserId
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_UserId = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  False
    ' Len:  50
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Name() As String
        Get
            ' Length limits in the column comments, 50 here and 20 for UserName, are not applied
            ' by the setter; a longer string is stored exactly as given.
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  Decimal
    ' Nullable:  False
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property POS_Security_GP() As System.Nullable(Of Decimal)
        Get
            ' Also marked Nullable False in its column comment, and likewise left unchecked here.
            Return m_POS_Security_GP
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_POS_Security_GP = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  False
    ' Len:  20
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(value As String)
            m_UserName = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  True
    ' Len:  200
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(value As String)
            m_Email_TX = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  True
    ' Len:  20
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property UserNum() As String
        Get
            Return m_UserNum
        End Get
        Set(value As String)
            m_UserNum = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  True
    ' Len:  1
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Locked_YN() As String
        Get
            Return m_Locked_YN
        End Get
        Set(value As String)
            m_Locked_YN = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  DateTime
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Locked_DT() As System.Nullable(Of Date)
        Get
            ' Kept separately from Locked_YN; setting either one leaves the other as it was.
            Return m_Locked_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_Locked_DT = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  DateTime
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Change_Dt() As System.Nullable(Of Date)
        Get
            ' Nothing in this class links this value to OriginalChange_Dt near the end; each holds
            ' only what a caller writes to it.
            Return m_Change_Dt
        End Get
        Set(value As System.Nullable(Of Date))
            m_Change_Dt = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  DateTime
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  True
    ' Len:  8
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  True
    ' Len:  8
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ' Table:  Users
    ' Type:  String
    ' Nullable:  True
    ' Len:  1
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    ' Start 1.1.2.4
    ' Table:  Users
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property
    ' End 1.1.2.4

    'start 1.1.3.1
    Public Property Bill_Breakdown_ID() As System.Nullable(Of Decimal)
        Get
            ' From here on the members carry no column metadata comments; their types follow the
            ' pattern above, with Nullable Decimal for ids and String for YN flags.
            Return m_Bill_Breakdown_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Bill_Breakdown_ID = value
        End Set
    End Property
    Public Property Use_Default_Starting_Cash_YN() As String
        Get
            Return m_Use_Default_Starting_Cash_YN
        End Get
        Set(value As String)
            m_Use_Default_Starting_Cash_YN = value
        End Set
    End Property

    Public Property StoreLiveCloud_User_ID As System.Nullable(Of Decimal)
        Get
            Return m_StoreLiveCloud_User_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_StoreLiveCloud_User_ID = value
        End Set
    End Property
    'end 1.1.3.1

    'Start 1.1.4.0.2 
    Public Property lblCustomDropdown1() As String
        Get
            ' Eleven of the twelve custom slots are strings; slot 11 alone is a nullable date, so
            ' any code that handles the slots uniformly by number has to treat slot 11
            ' differently.
            Return m_lblCustomDropdown1
        End Get
        Set(value As String)
            m_lblCustomDropdown1 = value
        End Set
    End Property
    Public Property lblCustomDropdown2() As String
        Get
            Return m_lblCustomDropdown2
        End Get
        Set(value As String)
            m_lblCustomDropdown2 = value
        End Set
    End Property
    Public Property lblCustomDropdown3() As String
        Get
            Return m_lblCustomDropdown3
        End Get
        Set(value As String)
            m_lblCustomDropdown3 = value
        End Set
    End Property
    Public Property lblCustomDropdown4() As String
        Get
            Return m_lblCustomDropdown4
        End Get
        Set(value As String)
            m_lblCustomDropdown4 = value
        End Set
    End Property
    Public Property lblCustomDropdown5() As String
        Get
            Return m_lblCustomDropdown5
        End Get
        Set(value As String)
            m_lblCustomDropdown5 = value
        End Set
    End Property
    Public Property lblCustomDropdown6() As String
        Get
            Return m_lblCustomDropdown6
        End Get
        Set(value As String)
            m_lblCustomDropdown6 = value
        End Set
    End Property
    Public Property lblCustomDropdown7() As String
        Get
            Return m_lblCustomDropdown7
        End Get
        Set(value As String)
            m_lblCustomDropdown7 = value
        End Set
    End Property
    Public Property lblCustomDropdown8() As String
        Get
            Return m_lblCustomDropdown8
        End Get
        Set(value As String)
            m_lblCustomDropdown8 = value
        End Set
    End Property
    Public Property lblCustomText9() As String
        Get
            Return m_lblCustomText9
        End Get
        Set(value As String)
            m_lblCustomText9 = value
        End Set
    End Property
    Public Property lblCustomText10() As String
        Get
            Return m_lblCustomText10
        End Get
        Set(value As String)
            m_lblCustomText10 = value
        End Set
    End Property
    Public Property lblCustomDate11() As Nullable(Of Date)
        Get
            Return m_lblCustomDate11
        End Get
        Set(value As Nullable(Of Date))
            m_lblCustomDate11 = value
        End Set
    End Property
    Public Property lblCustomText12() As String
        Get
            Return m_lblCustomText12
        End Get
        Set(value As String)
            m_lblCustomText12 = value
        End Set
    End Property
    'End 1.1.4.0.2  


    Public Property Card_No_TX As String 'Start 1.1.4.7
        Get
            Return m_Card_No_TX
        End Get
        Set(value As String)
            m_Card_No_TX = value
        End Set
    End Property

    Public Property Accounting_Link_ID As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Last_Sync_DT As Nullable(Of Date)
        Get
            ' Each of these two sync timestamps is set independently; writing one leaves the other
            ' unchanged.
            Return m_Last_Sync_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Last_Sync_DT = value
        End Set
    End Property

    Public Property StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(value As Nullable(Of Date))
            m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property

    Public Property Email_Username_TX As String
        Get
            Return m_Email_Username_TX
        End Get
        Set(value As String)
            m_Email_Username_TX = value
        End Set
    End Property

    Public Property Server_Port_TX As String
        Get
            ' The port is held as text rather than as a number, so any parsing and range check
            ' happen wherever the value is read.
            Return m_Server_Port_TX
        End Get
        Set(value As String)
            m_Server_Port_TX = value
        End Set
    End Property

    Public Property Server_URL_TX As String
        Get
            Return m_Server_URL_TX
        End Get
        Set(value As String)
            m_Server_URL_TX = value
        End Set
    End Property

    Public Property Use_SSL_YN As String
        Get
            ' Follows the same YN string pattern as the other flags; the setter stores any string,
            ' including Nothing.
            Return m_Use_SSL_YN
        End Get
        Set(value As String)
            m_Use_SSL_YN = value
        End Set
    End Property

    Public Property Email_Password_TX As String
        Get
            Return m_Email_Password_TX
        End Get
        Set(value As String)
            m_Email_Password_TX = value
        End Set
    End Property

    Public Property Web_User_ID As System.Nullable(Of Decimal)
        Get
            Return m_Web_User_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Web_User_ID = value
        End Set
    End Property

    Public Property Email_From_Display_TX As String
        Get
            Return m_Email_From_Display_TX
        End Get
        Set(value As String)
            m_Email_From_Display_TX = value
        End Set
    End Property

    Public Property Email_From_Name_TX As String
        Get
            Return m_Email_From_Name_TX
        End Get
        Set(value As String)
            m_Email_From_Name_TX = value
        End Set
    End Property

    Public Property RemoteMobileOrCloudUser_YN As String
        Get
            Return m_RemoteMobileOrCloudUser_YN
        End Get
        Set(value As String)
            m_RemoteMobileOrCloudUser_YN = value
        End Set
    End Property

    Public Property ChangePasswordOnLogin_YN As String
        Get
            Return m_ChangePasswordOnLogin_YN
        End Get
        Set(value As String)
            m_ChangePasswordOnLogin_YN = value
        End Set
    End Property

    Public Property RequireLotTracking_YN As String
        Get
            Return m_RequireLotTracking_YN
        End Get
        Set(value As String)
            m_RequireLotTracking_YN = value
        End Set
    End Property

    Public Property Lot_DT As Nullable(Of Date)
        Get
            ' Lot_DT and Daily_Lot_NR are stored side by side with no logic tying them together;
            ' changing Lot_DT does not reset Daily_Lot_NR.
            Return m_Lot_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Lot_DT = value
        End Set
    End Property

    Public Property Daily_Lot_NR As Nullable(Of Decimal)
        Get
            Return m_Daily_Lot_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Daily_Lot_NR = value
        End Set
    End Property

    ' Client Specific Field 
    Public Property OriginalChange_Dt() As System.Nullable(Of Date)
        Get
            ' Unlike the column-backed members, this has no table comment; it is filled only by
            ' whatever caller assigns it, since no code in this class copies Change_Dt into it.
            Return m_OriginalChange_Dt
        End Get
        Set(value As System.Nullable(Of Date))
            m_OriginalChange_Dt = value
        End Set
    End Property

End Class
