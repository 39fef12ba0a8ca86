Imports System.Web
Imports PosCommon

''' <summary>
''' Editable staff user record. Each field has three copies: the current value, the Org value
''' (last accepted, exposed through the Original properties) and the Old value (the BeginEdit
''' snapshot used by CancelEdit). A new field must be added to the constructor, AcceptChanges,
''' BeginEdit, CancelEdit, both DTO routines and GetClone. Otherwise it will not be tracked,
''' restored, transferred or copied.
''' </summary>
Public Class V_User
   Inherits GalriVik.BaseBizDataObject

   ''' <summary>
   ''' Defaults for a new record are security group 1 and active "Y". Store and warehouse come
   ''' from the signed-in user's info. m_ParentList must already be set, because only its
   ''' DataManager is tested for Nothing.
   ''' </summary>
   Public Overrides Sub LoadDefaults()
      ' This goes through the setter, so a fresh record whose group is empty gets a
      ' POS_Security_GP notification. A record already holding 1 gets none, and any other number
      ' is replaced by 1.
      POS_Security_GP = 1
      ' This uses the same setter path. An empty Activ_YN becomes "Y" with a notification, and a
      ' record already holding "Y" is left as it is.
      Activ_YN = "Y"
      ' Only the DataManager is tested here. The UserInfo it returns is read without a Nothing
      ' test. With no DataManager, Store_ID and Warehouse_ID keep whatever they held.
      If m_ParentList.DataManager IsNot Nothing Then
         ' Zero or negative IDs count as "none" and leave the field empty. Validate lists both
         ' Store_ID and Warehouse_ID as required.
         If m_ParentList.DataManager.UserInfo.Store_ID > 0 Then
            ' The id is copied through the Store_ID setter. Example: a UserInfo.Store_ID of 3 over
            ' an empty field stores 3 and notifies, while a stored 3 receiving 3 again raises
            ' nothing.
            Store_ID = m_ParentList.DataManager.UserInfo.Store_ID
         End If
         ' This check is separate from the store check, so a positive store with a zero warehouse
         ' sets Store_ID and leaves Warehouse_ID unset.
         If m_ParentList.DataManager.UserInfo.Warehouse_ID > 0 Then
            ' UserInfo is read again here rather than kept in a local. The value written is
            ' whatever the property returns at this moment.
            Warehouse_ID = m_ParentList.DataManager.UserInfo.Warehouse_ID
         End If
      End If
   End Sub

   ''' <summary>
   ''' Called with the name of one property. It registers the required fields, checks UserNum and
   ''' UserName for duplicates among stored users, and encrypts a changed email password.
   ''' </summary>
   Protected Overrides Sub Validate(prop As String)
      ' Base validation runs first. The steps below then adjust m_ErrorList and the password
      ' field after it.
      MyBase.Validate(prop)

      ' The flag puts the two required fields into m_RequiredFields once per instance, even
      ' though Validate runs once per property.
      If m_RequiredFieldsInitiallized = False Then
         ' These names are added after MyBase.Validate has already run for the current call. On
         ' the first Validate of an instance, the base pass therefore runs before they are in the
         ' list, and later calls see them.
         m_RequiredFields.Add("Store_ID")
         ' Warehouse_ID is added in the same block, so the two names always enter the list
         ' together and in this order.
         m_RequiredFields.Add("Warehouse_ID")
         ' The flag is set only after both Add calls return. If either Add threw, the flag would
         ' stay False and the next Validate would try both again.
         m_RequiredFieldsInitiallized = True
      End If


      ' The checks need a parent list with a DataManager. A detached record gets no duplicate
      ' check and keeps whatever error it had.
      If prop = "UserNum" AndAlso Me.ParentList IsNot Nothing AndAlso Me.ParentList.DataManager IsNot Nothing Then
         ' Both duplicate checks run only when the session's UserAuth.Hash is not the literal
         ' "admin". Otherwise no query runs and any earlier UserNum or UserName entry stays in
         ' m_ErrorList unchanged.
         If Me.ParentList.DataManager.UserAuth.Hash <> "admin" Then
            ' This loads every stored user whose UserNum equals the current value exactly as
            ' given, with no trimming or case folding here. A match on any row but the user's own
            ' saved row sets the error.
            Dim l As New V_UserCollection(Me.ParentList.DataManager)
            ' Filters on UserNum through the collection's query object. The current value is
            ' passed unchanged, so an empty or Nothing number is sent as it stands, and the query
            ' decides what matches it.
            l.Query.SetWhere_UserNum_Equals(Me.UserNum)
            ' A database round trip happens on each Validate("UserNum") that passes the guards,
            ' even when the number has not changed since the last check.
            l.LoadDataUsingQuery()

            ' Worked cases: a new record with no UserId treats any returned row as a clash, even a
            ' single row. A saved record with UserId 7 ignores the row whose UserId is 7 and is
            ' flagged only by rows with other ids, such as 9. An empty result never flags.
            If l.Any(Function(u) Not (Me.UserId.HasValue AndAlso Me.UserId.Equals(u.UserId))) Then
               ' Remove runs before Add, so repeated validation replaces the message instead of
               ' adding the key a second time.
               m_ErrorList.Remove("UserNum")
               ' The message is stored under the property name "UserNum", which ties the error to
               ' that field.
               m_ErrorList.Add("UserNum", "User Number Already Exists")
            Else
               ' Clearing on no match lets a corrected number drop the error left by an earlier
               ' check.
               m_ErrorList.Remove("UserNum")
            End If
         End If
      ElseIf prop = "UserName" AndAlso Me.ParentList IsNot Nothing AndAlso Me.ParentList.DataManager IsNot Nothing Then
         ' This is the same gate as the UserNum branch. When it fails, neither a query nor a
         ' removal runs for UserName.
         If Me.ParentList.DataManager.UserAuth.Hash <> "admin" Then
            ' This follows the same rule as UserNum above, but matches on UserName.
            Dim l As New V_UserCollection(Me.ParentList.DataManager)
            ' The name is matched as given, so "Bob" and "bob" are two values here. Whether they
            ' clash depends on how the query compares text.
            l.Query.SetWhere_UserName_Equals(Me.UserName)
            ' Matching users are loaded into a fresh collection that serves only this test and is
            ' then dropped.
            l.LoadDataUsingQuery()

            ' The own-row exclusion rests on UserId, not on UserName. A saved user keeping its own
            ' name passes. Any other object carrying the same UserId, such as a copy from GetClone
            ' later given a parent list, is also treated as that user.
            If l.Any(Function(u) Not (Me.UserId.HasValue AndAlso Me.UserId.Equals(u.UserId))) Then
               ' Removing first means the Add below cannot hit an existing UserName key when a
               ' second check also fails.
               m_ErrorList.Remove("UserName")
               ' This is the text recorded for a clash, keyed by "UserName".
               m_ErrorList.Add("UserName", "Username Already Exists")
            Else
               ' A name that no longer clashes clears the error left by an earlier failing check.
               m_ErrorList.Remove("UserName")
            End If
         End If
      End If


      ' This is a separate If, not part of the ElseIf chain above. It is reached whatever property
      ' was named, but acts only for the email password.
      If prop = "Email_Password_TX" Then     'StoreLive Email Password
         ' The comparison parses as (Original = current) = False, so this runs only when the
         ' password differs from the value taken at the last AcceptChanges and is not empty.
         ' Example: loaded and accepted as "p1" and never edited, so it is skipped; edited to
         ' "p2", so it is tested.
         If Me.OriginalEmail_Password_TX = Email_Password_TX = False And Not String.IsNullOrEmpty(Email_Password_TX) Then
            ' A new DataSecurity is created for each qualifying call and serves both the decrypt
            ' probe and the encryption.
            Dim ds As New DataSecurity
            ' A value that DecryptData accepts is taken as already encrypted and kept as it is.
            ' Only a value that makes it throw is encrypted, and any exception type counts as
            ' "not encrypted".
            Try
               ' just want to see if current value can be decrypted
               ' if it fails then encrypt
               Dim t As System.Security.SecureString = ds.DecryptData(Email_Password_TX)
            Catch ex As Exception
               ' The entered text is taken into a local before the field is overwritten, so
               ' EncryptData receives what the user typed. On a later Validate of the same value,
               ' the stored text is the encrypted form. That form differs from the Original
               ' baseline and is not empty, so the probe runs again, and as long as DecryptData
               ' accepts what EncryptData produced, the value is not encrypted a second time.
               Dim pwd As String = Email_Password_TX
               ' The field is written directly, bypassing the setter, so no
               ' NotifyPropertyChanged is raised for the encrypted form.
               Me.m_Email_Password_TX = ds.EncryptData(pwd)
            End Try
         End If

      End If

   End Sub

#Region "   CONSTRUCTORS    "
   ''' <summary>
   ''' Selected and EventTotalCount are not tracked by the edit snapshots, not restored, not
   ''' cloned and not sent in the DTO.
   ''' </summary>
   Public Property Selected As Boolean
   ''' <summary>
   ''' Every new instance starts this at 0. As an auto property it raises no change notification,
   ''' unlike the tracked fields below.
   ''' </summary>
   Public Property EventTotalCount As Integer = 0
   ''' <summary>
   ''' The parameterless constructor runs the base LoadNew.
   ''' </summary>
   Public Sub New()
      ' The base constructor runs first, so base state exists before LoadNew is called.
      MyBase.New()
      ' Only this constructor calls LoadNew. The field-by-field constructor below does not, so
      ' records built that way get nothing from it.
      Me.LoadNew()
   End Sub

   ''' <summary>
   ''' Fields are written directly, so no change notifications are raised and the Original values
   ''' stay Nothing until AcceptChanges. Arguments are positional, so their order must match this
   ''' field list when columns are added.
   ''' </summary>
   Public Sub New(ByVal nUserId As Nullable(Of Decimal), ByVal nName As String, ByVal nPOS_Security_GP As Nullable(Of Decimal), ByVal nUserName As String, ByVal nChange_Dt As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nActiv_YN As String, ByVal nEmail_TX As String, ByVal nEmail_Password_TX As String, ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nState_TX As String, ByVal nZip_TX As String, ByVal nCountry_TX As String, ByVal nHash_Tx As String, ByVal nSalt_Tx As String, ByVal nFails_Nr As Nullable(Of Decimal), ByVal nChangeLoginPw_YN As String, ByVal nUserNum As String, ByVal nRef_Password_CD As String, ByVal nAdminHash_Tx As String, ByVal nAdminSalt_Tx As String, ByVal nAdminFails_Nr As Nullable(Of Decimal), ByVal nAdminRef_Password_CD As String, ByVal nAdminUserPwId As Nullable(Of Decimal), ByVal nChangeAdminPw_YN As String, ByVal nHome_Phone As String, ByVal nHome_Extension As String, ByVal nCell_Phone As String, ByVal nCell_Extension As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nLocked_YN As String, ByVal nLocked_DT As Nullable(Of DateTime), ByVal nUserPwId As Nullable(Of Decimal), ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nlblCustomDropdown1 As String, ByVal nlblCustomDropdown2 As String, ByVal nlblCustomDropdown3 As String, ByVal nlblCustomDropdown4 As String, ByVal nlblCustomDropdown5 As String, ByVal nlblCustomDropdown6 As String, ByVal nlblCustomDropdown7 As String, ByVal nlblCustomDropdown8 As String, ByVal nlblCustomText9 As String, ByVal nlblCustomText10 As String, ByVal nlblCustomDate11 As Nullable(Of DateTime), ByVal nlblCustomText12 As String, ByVal nCard_No_TX As String, ByVal nAccounting_Link_ID As String, ByVal nWarehouse_Name_TX As String, ByVal nStore_Name_TX As String, ByVal nEmail_Username_TX As String, ByVal nServer_Port_TX As String, ByVal nServer_URL_TX As String, ByVal nUse_SSL_YN As String, ByVal nEmail_From_Display_TX As String, ByVal nEmail_From_Name_TX As String, ByVal nWeb_User_ID As Nullable(Of Decimal), ByVal nRemoteMobileOrCloudUser_YN As String, ByVal nRequireLotTracking_YN As String)
      ' LoadNew is not called here, so every field value comes only from the arguments below.
      MyBase.New()
      ' A non-empty UserId passed here lets the duplicate checks in Validate skip this user's own
      ' stored row.
      m_UserId = nUserId
      m_Name = nName
      m_POS_Security_GP = nPOS_Security_GP
      m_UserName = nUserName
      m_Change_Dt = nChange_Dt
      m_Creat_BY = nCreat_BY
      m_Mod_BY = nMod_BY
      m_Creat_DT = nCreat_DT
      m_Activ_YN = nActiv_YN
      m_Email_TX = nEmail_TX
      ' The password is stored exactly as passed. Because its Original value is still Nothing, a
      ' later Validate("Email_Password_TX") sees it as changed, and if it is not empty the decrypt
      ' probe runs on it.
      m_Email_Password_TX = nEmail_Password_TX
      m_Address_TX = nAddress_TX
      m_City_TX = nCity_TX
      m_State_TX = nState_TX
      m_Zip_TX = nZip_TX
      m_Country_TX = nCountry_TX
      m_Hash_Tx = nHash_Tx
      m_Salt_Tx = nSalt_Tx
      m_Fails_Nr = nFails_Nr
      m_ChangeLoginPw_YN = nChangeLoginPw_YN
      m_UserNum = nUserNum
      m_Ref_Password_CD = nRef_Password_CD
      m_AdminHash_Tx = nAdminHash_Tx
      m_AdminSalt_Tx = nAdminSalt_Tx
      m_AdminFails_Nr = nAdminFails_Nr
      m_AdminRef_Password_CD = nAdminRef_Password_CD
      m_AdminUserPwId = nAdminUserPwId
      m_ChangeAdminPw_YN = nChangeAdminPw_YN
      m_Home_Phone = nHome_Phone
      m_Home_Extension = nHome_Extension
      m_Cell_Phone = nCell_Phone
      m_Cell_Extension = nCell_Extension
      ' Store_ID is taken as given with no fallback to the signed-in user's store, so an empty
      ' argument leaves it empty.
      m_Store_ID = nStore_ID
      m_Locked_YN = nLocked_YN
      m_Locked_DT = nLocked_DT
      m_UserPwId = nUserPwId
      ' Warehouse_ID behaves the same way, so both required fields can arrive empty through this
      ' constructor.
      m_Warehouse_ID = nWarehouse_ID
      m_lblCustomDropdown1 = nlblCustomDropdown1
      m_lblCustomDropdown2 = nlblCustomDropdown2
      m_lblCustomDropdown3 = nlblCustomDropdown3
      m_lblCustomDropdown4 = nlblCustomDropdown4
      m_lblCustomDropdown5 = nlblCustomDropdown5
      m_lblCustomDropdown6 = nlblCustomDropdown6
      m_lblCustomDropdown7 = nlblCustomDropdown7
      m_lblCustomDropdown8 = nlblCustomDropdown8
      m_lblCustomText9 = nlblCustomText9
      m_lblCustomText10 = nlblCustomText10
      m_lblCustomDate11 = nlblCustomDate11
      m_lblCustomText12 = nlblCustomText12
      m_Card_No_TX = nCard_No_TX
      m_Accounting_Link_ID = nAccounting_Link_ID
      m_Warehouse_Name_TX = nWarehouse_Name_TX
      m_Store_Name_TX = nStore_Name_TX
      m_Email_Username_TX = nEmail_Username_TX
      m_Server_Port_TX = nServer_Port_TX
      m_Server_URL_TX = nServer_URL_TX
      m_Use_SSL_YN = nUse_SSL_YN
      m_Email_From_Display_TX = nEmail_From_Display_TX
      m_Email_From_Name_TX = nEmail_From_Name_TX
      m_Web_User_ID = nWeb_User_ID
      m_RemoteMobileOrCloudUser_YN = nRemoteMobileOrCloudUser_YN
      ' This is the last positional argument. A new column must be added to the parameter list and
      ' to this block at matching positions.
      m_RequireLotTracking_YN = nRequireLotTracking_YN
   End Sub
#End Region    '" CONSTRUCTORS    "

#Region "   PARENT LIST AND DATAMANAGER OBJECT  "

   ''' <summary>
   ''' Read by LoadDefaults, by Validate through ParentList, and by CancelEdit. Nothing means a
   ''' detached record.
   ''' </summary>
   Friend m_ParentList As V_UserCollection
   ''' <summary>
   ''' Assigning the list neither adds the record to the collection nor raises a notification. It
   ''' only sets the reference that LoadDefaults, Validate and CancelEdit read.
   ''' </summary>
   Public Property ParentList() As V_UserCollection
      Get
         Return m_ParentList
      End Get
      Set(ByVal Value As V_UserCollection)
         ' Replacing the list changes which DataManager the duplicate checks query and which
         ' collection CancelEdit removes a new record from.
         m_ParentList = Value
      End Set
   End Property

#End Region    '" PARENT LIST AND DATAMANAGER OBJECT  "

#Region "   Change Property Events  "
   ''' <summary>
   ''' This makes the current values the new baseline for the Original properties, then lets the
   ''' base class finish. The password step in Validate compares against this baseline. If this
   ''' runs after a plain password is set but before Validate sees it, that password is never
   ''' encrypted.
   ''' </summary>
   Public Overrides Sub AcceptChanges()
      ' Values are copied field to field without the setters. No notifications are raised, and the
      ' difference between Nothing and "" is kept exactly in the baseline.
      m_OrgUserId = m_UserId
      m_OrgName = m_Name
      m_OrgPOS_Security_GP = m_POS_Security_GP
      m_OrgUserName = m_UserName
      m_OrgChange_Dt = m_Change_Dt
      m_OrgCreat_BY = m_Creat_BY
      m_OrgMod_BY = m_Mod_BY
      m_OrgCreat_DT = m_Creat_DT
      m_OrgActiv_YN = m_Activ_YN
      m_OrgEmail_TX = m_Email_TX
      ' Worked trace: the user types "p2" and Validate replaces it with encrypted text E.
      ' AcceptChanges then stores E here, so a later Validate finds E equal to its Original value
      ' and does nothing.
      m_OrgEmail_Password_TX = m_Email_Password_TX
      m_OrgAddress_TX = m_Address_TX
      m_OrgCity_TX = m_City_TX
      m_OrgState_TX = m_State_TX
      m_OrgZip_TX = m_Zip_TX
      m_OrgCountry_TX = m_Country_TX
      m_OrgHash_Tx = m_Hash_Tx
      m_OrgSalt_Tx = m_Salt_Tx
      m_OrgFails_Nr = m_Fails_Nr
      m_OrgChangeLoginPw_YN = m_ChangeLoginPw_YN
      ' Baselines for UserNum and UserName are stored, but the duplicate checks do not read them.
      ' They query on the current value whether or not it differs from this one.
      m_OrgUserNum = m_UserNum
      m_OrgRef_Password_CD = m_Ref_Password_CD
      m_OrgAdminHash_Tx = m_AdminHash_Tx
      m_OrgAdminSalt_Tx = m_AdminSalt_Tx
      m_OrgAdminFails_Nr = m_AdminFails_Nr
      m_OrgAdminRef_Password_CD = m_AdminRef_Password_CD
      m_OrgAdminUserPwId = m_AdminUserPwId
      m_OrgChangeAdminPw_YN = m_ChangeAdminPw_YN
      m_OrgHome_Phone = m_Home_Phone
      m_OrgHome_Extension = m_Home_Extension
      m_OrgCell_Phone = m_Cell_Phone
      m_OrgCell_Extension = m_Cell_Extension
      ' The Store_ID and Warehouse_ID baselines take whatever LoadDefaults, a constructor or a DTO
      ' load last put in place.
      m_OrgStore_ID = m_Store_ID
      m_OrgLocked_YN = m_Locked_YN
      m_OrgLocked_DT = m_Locked_DT
      m_OrgUserPwId = m_UserPwId
      m_OrgWarehouse_ID = m_Warehouse_ID
      m_OrglblCustomDropdown1 = m_lblCustomDropdown1
      m_OrglblCustomDropdown2 = m_lblCustomDropdown2
      m_OrglblCustomDropdown3 = m_lblCustomDropdown3
      m_OrglblCustomDropdown4 = m_lblCustomDropdown4
      m_OrglblCustomDropdown5 = m_lblCustomDropdown5
      m_OrglblCustomDropdown6 = m_lblCustomDropdown6
      m_OrglblCustomDropdown7 = m_lblCustomDropdown7
      m_OrglblCustomDropdown8 = m_lblCustomDropdown8
      m_OrglblCustomText9 = m_lblCustomText9
      m_OrglblCustomText10 = m_lblCustomText10
      m_OrglblCustomDate11 = m_lblCustomDate11
      m_OrglblCustomText12 = m_lblCustomText12
      m_OrgCard_No_TX = m_Card_No_TX
      m_OrgAccounting_Link_ID = m_Accounting_Link_ID
      m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
      m_OrgStore_Name_TX = m_Store_Name_TX
      m_OrgEmail_Username_TX = m_Email_Username_TX
      m_OrgServer_Port_TX = m_Server_Port_TX
      m_OrgServer_URL_TX = m_Server_URL_TX
      m_OrgUse_SSL_YN = m_Use_SSL_YN
      m_OrgEmail_From_Display_TX = m_Email_From_Display_TX
      m_OrgEmail_From_Name_TX = m_Email_From_Name_TX
      m_OrgWeb_User_ID = m_Web_User_ID
      m_OrgRemoteMobileOrCloudUser_YN = m_RemoteMobileOrCloudUser_YN
      ' This is the last tracked field. A new field's baseline line belongs here, before the base
      ' call.
      m_OrgRequireLotTracking_YN = m_RequireLotTracking_YN
      ' The base class runs after all baselines are written, so anything it does in AcceptChanges
      ' sees the new Original values already set.
      MyBase.AcceptChanges()
   End Sub

   ''' <summary>
   ''' Only the first BeginEdit takes the snapshot. Nested calls keep it, so CancelEdit returns
   ''' to the values held at the first BeginEdit.
   ''' </summary>
   Public Overrides Sub BeginEdit()
      ' Worked trace: BeginEdit with Name "A", change it to "B", call BeginEdit again, change it
      ' to "C", then CancelEdit. The result is "A", not "B".
      If m_Editing = False Then
         m_OldUserId = m_UserId
         m_OldName = m_Name
         m_OldPOS_Security_GP = m_POS_Security_GP
         m_OldUserName = m_UserName
         m_OldChange_Dt = m_Change_Dt
         m_OldCreat_BY = m_Creat_BY
         m_OldMod_BY = m_Mod_BY
         m_OldCreat_DT = m_Creat_DT
         m_OldActiv_YN = m_Activ_YN
         m_OldEmail_TX = m_Email_TX
         ' The snapshot holds the password in whatever form it had at BeginEdit, plain or already
         ' encrypted.
         m_OldEmail_Password_TX = m_Email_Password_TX
         m_OldAddress_TX = m_Address_TX
         m_OldCity_TX = m_City_TX
         m_OldState_TX = m_State_TX
         m_OldZip_TX = m_Zip_TX
         m_OldCountry_TX = m_Country_TX
         m_OldHash_Tx = m_Hash_Tx
         m_OldSalt_Tx = m_Salt_Tx
         m_OldFails_Nr = m_Fails_Nr
         m_OldChangeLoginPw_YN = m_ChangeLoginPw_YN
         ' The UserNum snapshot is restored by CancelEdit without re-running the duplicate check,
         ' and CancelEdit here does not touch m_ErrorList.
         m_OldUserNum = m_UserNum
         m_OldRef_Password_CD = m_Ref_Password_CD
         m_OldAdminHash_Tx = m_AdminHash_Tx
         m_OldAdminSalt_Tx = m_AdminSalt_Tx
         m_OldAdminFails_Nr = m_AdminFails_Nr
         m_OldAdminRef_Password_CD = m_AdminRef_Password_CD
         m_OldAdminUserPwId = m_AdminUserPwId
         m_OldChangeAdminPw_YN = m_ChangeAdminPw_YN
         m_OldHome_Phone = m_Home_Phone
         m_OldHome_Extension = m_Home_Extension
         m_OldCell_Phone = m_Cell_Phone
         m_OldCell_Extension = m_Cell_Extension
         m_OldStore_ID = m_Store_ID
         m_OldLocked_YN = m_Locked_YN
         m_OldLocked_DT = m_Locked_DT
         m_OldUserPwId = m_UserPwId
         m_OldWarehouse_ID = m_Warehouse_ID
         m_OldlblCustomDropdown1 = m_lblCustomDropdown1
         m_OldlblCustomDropdown2 = m_lblCustomDropdown2
         m_OldlblCustomDropdown3 = m_lblCustomDropdown3
         m_OldlblCustomDropdown4 = m_lblCustomDropdown4
         m_OldlblCustomDropdown5 = m_lblCustomDropdown5
         m_OldlblCustomDropdown6 = m_lblCustomDropdown6
         m_OldlblCustomDropdown7 = m_lblCustomDropdown7
         m_OldlblCustomDropdown8 = m_lblCustomDropdown8
         m_OldlblCustomText9 = m_lblCustomText9
         m_OldlblCustomText10 = m_lblCustomText10
         m_OldlblCustomDate11 = m_lblCustomDate11
         m_OldlblCustomText12 = m_lblCustomText12
         m_OldCard_No_TX = m_Card_No_TX
         m_OldAccounting_Link_ID = m_Accounting_Link_ID
         m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
         m_OldStore_Name_TX = m_Store_Name_TX
         m_OldEmail_Username_TX = m_Email_Username_TX
         m_OldServer_Port_TX = m_Server_Port_TX
         m_OldServer_URL_TX = m_Server_URL_TX
         m_OldUse_SSL_YN = m_Use_SSL_YN
         m_OldEmail_From_Display_TX = m_Email_From_Display_TX
         m_OldEmail_From_Name_TX = m_Email_From_Name_TX
         m_OldWeb_User_ID = m_Web_User_ID
         m_OldRemoteMobileOrCloudUser_YN = m_RemoteMobileOrCloudUser_YN
         ' This is the last field in the snapshot. A field left out of this block would keep its
         ' edited value after CancelEdit.
         m_OldRequireLotTracking_YN = m_RequireLotTracking_YN
      End If
      ' This is set after the snapshot, so the guard above skips later calls. In this class
      ' only CancelEdit clears it.
      m_Editing = True
   End Sub

   ''' <summary>
   ''' Fields are restored directly, so no change notifications are raised for the reverted
   ''' values.
   ''' </summary>
   Public Overrides Sub CancelEdit()
      ' Without a prior BeginEdit nothing is restored.
      If m_Editing = True Then
         m_UserId = m_OldUserId
         m_Name = m_OldName
         m_POS_Security_GP = m_OldPOS_Security_GP
         m_UserName = m_OldUserName
         m_Change_Dt = m_OldChange_Dt
         m_Creat_BY = m_OldCreat_BY
         m_Mod_BY = m_OldMod_BY
         m_Creat_DT = m_OldCreat_DT
         m_Activ_YN = m_OldActiv_YN
         m_Email_TX = m_OldEmail_TX
         ' No encryption step runs during the restore, so a plain password captured at BeginEdit
         ' comes back plain.
         m_Email_Password_TX = m_OldEmail_Password_TX
         m_Address_TX = m_OldAddress_TX
         m_City_TX = m_OldCity_TX
         m_State_TX = m_OldState_TX
         m_Zip_TX = m_OldZip_TX
         m_Country_TX = m_OldCountry_TX
         m_Hash_Tx = m_OldHash_Tx
         m_Salt_Tx = m_OldSalt_Tx
         m_Fails_Nr = m_OldFails_Nr
         m_ChangeLoginPw_YN = m_OldChangeLoginPw_YN
         ' Restoring UserNum or UserName leaves any duplicate error in m_ErrorList as it was,
         ' because this method does not call Validate.
         m_UserNum = m_OldUserNum
         m_Ref_Password_CD = m_OldRef_Password_CD
         m_AdminHash_Tx = m_OldAdminHash_Tx
         m_AdminSalt_Tx = m_OldAdminSalt_Tx
         m_AdminFails_Nr = m_OldAdminFails_Nr
         m_AdminRef_Password_CD = m_OldAdminRef_Password_CD
         m_AdminUserPwId = m_OldAdminUserPwId
         m_ChangeAdminPw_YN = m_OldChangeAdminPw_YN
         m_Home_Phone = m_OldHome_Phone
         m_Home_Extension = m_OldHome_Extension
         m_Cell_Phone = m_OldCell_Phone
         m_Cell_Extension = m_OldCell_Extension
         ' Store_ID and Warehouse_ID return to their BeginEdit values even if LoadDefaults filled
         ' them after the snapshot was taken.
         m_Store_ID = m_OldStore_ID
         m_Locked_YN = m_OldLocked_YN
         m_Locked_DT = m_OldLocked_DT
         m_UserPwId = m_OldUserPwId
         m_Warehouse_ID = m_OldWarehouse_ID
         m_lblCustomDropdown1 = m_OldlblCustomDropdown1
         m_lblCustomDropdown2 = m_OldlblCustomDropdown2
         m_lblCustomDropdown3 = m_OldlblCustomDropdown3
         m_lblCustomDropdown4 = m_OldlblCustomDropdown4
         m_lblCustomDropdown5 = m_OldlblCustomDropdown5
         m_lblCustomDropdown6 = m_OldlblCustomDropdown6
         m_lblCustomDropdown7 = m_OldlblCustomDropdown7
         m_lblCustomDropdown8 = m_OldlblCustomDropdown8
         m_lblCustomText9 = m_OldlblCustomText9
         m_lblCustomText10 = m_OldlblCustomText10
         m_lblCustomDate11 = m_OldlblCustomDate11
         m_lblCustomText12 = m_OldlblCustomText12
         m_Card_No_TX = m_OldCard_No_TX
         m_Accounting_Link_ID = m_OldAccounting_Link_ID
         m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
         m_Store_Name_TX = m_OldStore_Name_TX
         m_Email_Username_TX = m_OldEmail_Username_TX
         m_Server_Port_TX = m_OldServer_Port_TX
         m_Server_URL_TX = m_OldServer_URL_TX
         m_Use_SSL_YN = m_OldUse_SSL_YN
         m_Email_From_Display_TX = m_OldEmail_From_Display_TX
         m_Email_From_Name_TX = m_OldEmail_From_Name_TX
         m_Web_User_ID = m_OldWeb_User_ID
         m_RemoteMobileOrCloudUser_YN = m_OldRemoteMobileOrCloudUser_YN
         ' This is the last restore. A field must appear here, in BeginEdit and in AcceptChanges
         ' to survive a full edit cycle.
         m_RequireLotTracking_YN = m_OldRequireLotTracking_YN
      End If
      ' This runs whether or not an edit was open, so a new record that is cancelled is always
      ' taken out of its parent list.
      If Me.m_NewObject = True And Me.m_ParentList IsNot Nothing Then
         ' The restored values are already in place when Remove is called, so the list drops the
         ' record in its reverted state.
         m_ParentList.Remove(Me)
      End If
      ' The flag is cleared last, so the next BeginEdit takes a fresh snapshot. It is cleared even
      ' when no edit was open.
      m_Editing = False
   End Sub
#End Region    '" Change Property Events  "

#Region "   Variables and Properties    "
   ''' <summary>
   ''' Only the property setter writes this field, and LoadDataFromDto and GetClone call that
   ''' setter. Both constructors leave it at its default.
   ''' </summary>
   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Identifies the record across DTO round trips. It is not part of edit tracking, and
   ''' GetClone gives the copy a fresh one.
   ''' </summary>
   Public Property DtoGUID() As Guid
      Get
         Return m_DtoGUID
      End Get
      Set(ByVal Value As Guid)
         m_DtoGUID = Value
      End Set
   End Property

   ''' <summary>
   ''' This is the backing field for the key returned by PkId and tested by the duplicate checks to
   ''' recognise the user's own row.
   ''' </summary>
   Private m_UserId As Nullable(Of Decimal)
   Public Property UserId() As Nullable(Of Decimal)
      Get
         ' Returns Nothing when empty, otherwise the same value. Nullable is a value type, so
         ' callers get a copy either way.
         If m_UserId.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_UserId.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         ' This notifies only on a real change: empty to value, value to empty, or two values
         ' that Equals treats as different. Decimal equality ignores scale, so setting 5.0 over
         ' a stored 5.00 raises nothing and keeps 5.00.
         If Value.HasValue = True And m_UserId.HasValue = False Then
            m_UserId = Value
            NotifyPropertyChanged("UserId")
         ElseIf m_UserId.HasValue = True And Value.HasValue = False Then
            m_UserId = Value
            NotifyPropertyChanged("UserId")
         ElseIf Value.HasValue = True AndAlso m_UserId.HasValue = True AndAlso Not Value.Equals(m_UserId) = True Then
            m_UserId = Value
            NotifyPropertyChanged("UserId")
         End If
      End Set
   End Property

   ''' <summary>
   ''' Only AcceptChanges writes this. CancelEdit restores from the Old snapshot, not from here, so
   ''' cancelling leaves the Original values unchanged.
   ''' </summary>
   Private m_OrgUserId As Nullable(Of Decimal)
   ''' <summary>
   ''' Holds the value at the last AcceptChanges, and Nothing before the first one. Every
   ''' Original property follows this rule.
   ''' </summary>
   Public ReadOnly Property OriginalUserId() As Nullable(Of Decimal)
      Get
         Return m_OrgUserId
      End Get
   End Property

   ''' <summary>
   ''' Snapshot from BeginEdit, used only by CancelEdit. Every Old field follows this rule.
   ''' </summary>
   Private m_OldUserId As Nullable(Of Decimal)

   ''' <summary>
   ''' Name has no rule beyond the setter's comparison, and Validate does not inspect it.
   ''' </summary>
   Private m_Name As String
   Public Property Name() As String
      Get
         Return m_Name
      End Get
      Set(ByVal Value As String)
         ' Nothing and "" count as the same empty state. Switching between them raises nothing,
         ' and the field keeps whichever one it had. Otherwise the comparison is ordinal and
         ' case-sensitive, so "abc" replacing "ABC" does notify.
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name) = True Then
            m_Name = Value
            NotifyPropertyChanged("Name")
         ElseIf String.IsNullOrEmpty(m_Name) = False And String.IsNullOrEmpty(Value) = True Then
            m_Name = Value
            NotifyPropertyChanged("Name")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Name) = False AndAlso Not Value.Equals(m_Name) = True Then
            m_Name = Value
            NotifyPropertyChanged("Name")
         End If

      End Set
   End Property

   Private m_OrgName As String
   Public ReadOnly Property OriginalName() As String
      Get
         Return m_OrgName
      End Get
   End Property

   Private m_OldName As String

   ''' <summary>
   ''' This is the security group. LoadDefaults writes 1 through the property, and a DTO load or a
   ''' clone can overwrite it afterwards.
   ''' </summary>
   Private m_POS_Security_GP As Nullable(Of Decimal)
   Public Property POS_Security_GP() As Nullable(Of Decimal)
      Get
         If m_POS_Security_GP.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_POS_Security_GP.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         ' Worked trace: Nothing to 1 takes the first branch and notifies. 1 to 1 matches no
         ' branch. 1 to 2 takes the third branch. 2 to Nothing takes the second.
         If Value.HasValue = True And m_POS_Security_GP.HasValue = False Then
            m_POS_Security_GP = Value
            NotifyPropertyChanged("POS_Security_GP")
         ElseIf m_POS_Security_GP.HasValue = True And Value.HasValue = False Then
            m_POS_Security_GP = Value
            NotifyPropertyChanged("POS_Security_GP")
         ElseIf Value.HasValue = True AndAlso m_POS_Security_GP.HasValue = True AndAlso Not Value.Equals(m_POS_Security_GP) = True Then
            m_POS_Security_GP = Value
            NotifyPropertyChanged("POS_Security_GP")
         End If
      End Set
   End Property

   Private m_OrgPOS_Security_GP As Nullable(Of Decimal)
   Public ReadOnly Property OriginalPOS_Security_GP() As Nullable(Of Decimal)
      Get
         Return m_OrgPOS_Security_GP
      End Get
   End Property

   Private m_OldPOS_Security_GP As Nullable(Of Decimal)

   ''' <summary>
   ''' The UserName duplicate query in Validate reads its value from this backing field through the
   ''' property.
   ''' </summary>
   Private m_UserName As String
   ''' <summary>
   ''' Validate matches on the literal "UserName", so a rename must keep that string in step.
   ''' </summary>
   Public Property UserName() As String
      Get
         Return m_UserName
      End Get
      Set(ByVal Value As String)
         ' An empty UserName is stored here without complaint. When the guards in Validate pass,
         ' the duplicate query still runs with that empty value.
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_UserName) = True Then
            m_UserName = Value
            NotifyPropertyChanged("UserName")
         ElseIf String.IsNullOrEmpty(m_UserName) = False And String.IsNullOrEmpty(Value) = True Then
            m_UserName = Value
            NotifyPropertyChanged("UserName")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_UserName) = False AndAlso Not Value.Equals(m_UserName) = True Then
            m_UserName = Value
            NotifyPropertyChanged("UserName")
         End If

      End Set
   End Property

   Private m_OrgUserName As String
   Public ReadOnly Property OriginalUserName() As String
      Get
         Return m_OrgUserName
      End Get
   End Property

   Private m_OldUserName As String

   ''' <summary>
   ''' Nothing in this class stamps the current time into Change_Dt. It changes only through the
   ''' setter, the field constructor, a DTO load or a clone.
   ''' </summary>
   Private m_Change_Dt As Nullable(Of DateTime)
   Public Property Change_Dt() As Nullable(Of DateTime)
      Get
         If m_Change_Dt.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of DateTime)(m_Change_Dt.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of DateTime))
         ' DateTime.Equals compares ticks only. A value that differs only in Kind is treated as
         ' unchanged, and the stored Kind is kept.
         If Value.HasValue = True And m_Change_Dt.HasValue = False Then
            m_Change_Dt = Value
            NotifyPropertyChanged("Change_Dt")
         ElseIf m_Change_Dt.HasValue = True And Value.HasValue = False Then
            m_Change_Dt = Value
            NotifyPropertyChanged("Change_Dt")
         ElseIf Value.HasValue = True AndAlso m_Change_Dt.HasValue = True AndAlso Not Value.Equals(m_Change_Dt) = True Then
            m_Change_Dt = Value
            NotifyPropertyChanged("Change_Dt")
         End If
      End Set
   End Property

   Private m_OrgChange_Dt As Nullable(Of DateTime)
   Public ReadOnly Property OriginalChange_Dt() As Nullable(Of DateTime)
      Get
         Return m_OrgChange_Dt
      End Get
   End Property

   Private m_OldChange_Dt As Nullable(Of DateTime)

   ''' <summary>
   ''' Creat_BY is a plain string with no automatic fill in this class. Callers and loaders supply
   ''' it.
   ''' </summary>
   Private m_Creat_BY As String
   Public Property Creat_BY() As String
      Get
         Return m_Creat_BY
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
            m_Creat_BY = Value
            NotifyPropertyChanged("Creat_BY")
         ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True Then
            m_Creat_BY = Value
            NotifyPropertyChanged("Creat_BY")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso Not Value.Equals(m_Creat_BY) = True Then
            m_Creat_BY = Value
            NotifyPropertyChanged("Creat_BY")
         End If

      End Set
   End Property

   Private m_OrgCreat_BY As String
   Public ReadOnly Property OriginalCreat_BY() As String
      Get
         Return m_OrgCreat_BY
      End Get
   End Property

   Private m_OldCreat_BY As String

   ''' <summary>
   ''' Mod_BY is likewise set only by callers, the field constructor, a DTO load or a clone, and is
   ''' not updated when other fields change.
   ''' </summary>
   Private m_Mod_BY As String
   Public Property Mod_BY() As String
      Get
         Return m_Mod_BY
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
            m_Mod_BY = Value
            NotifyPropertyChanged("Mod_BY")
         ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True Then
            m_Mod_BY = Value
            NotifyPropertyChanged("Mod_BY")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False AndAlso Not Value.Equals(m_Mod_BY) = True Then
            m_Mod_BY = Value
            NotifyPropertyChanged("Mod_BY")
         End If

      End Set
   End Property

   Private m_OrgMod_BY As String
   Public ReadOnly Property OriginalMod_BY() As String
      Get
         Return m_OrgMod_BY
      End Get
   End Property

   Private m_OldMod_BY As String

   ''' <summary>
   ''' Nothing here guards Creat_DT against later change. Any caller can replace it through the
   ''' setter once it is set.
   ''' </summary>
   Private m_Creat_DT As Nullable(Of DateTime)
   Public Property Creat_DT() As Nullable(Of DateTime)
      Get
         If m_Creat_DT.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of DateTime)(m_Creat_DT.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of DateTime))
         If Value.HasValue = True And m_Creat_DT.HasValue = False Then
            m_Creat_DT = Value
            NotifyPropertyChanged("Creat_DT")
         ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
            m_Creat_DT = Value
            NotifyPropertyChanged("Creat_DT")
         ElseIf Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Not Value.Equals(m_Creat_DT) = True Then
            m_Creat_DT = Value
            NotifyPropertyChanged("Creat_DT")
         End If
      End Set
   End Property

   Private m_OrgCreat_DT As Nullable(Of DateTime)
   Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
      Get
         Return m_OrgCreat_DT
      End Get
   End Property

   Private m_OldCreat_DT As Nullable(Of DateTime)

   ''' <summary>
   ''' LoadDefaults sets this to "Y". Any non-empty text is accepted, because the class does not
   ''' restrict it to "Y" or "N".
   ''' </summary>
   Private m_Activ_YN As String
   Public Property Activ_YN() As String
      Get
         Return m_Activ_YN
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
            m_Activ_YN = Value
            NotifyPropertyChanged("Activ_YN")
         ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True Then
            m_Activ_YN = Value
            NotifyPropertyChanged("Activ_YN")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso Not Value.Equals(m_Activ_YN) = True Then
            m_Activ_YN = Value
            NotifyPropertyChanged("Activ_YN")
         End If

      End Set
   End Property

   Private m_OrgActiv_YN As String
   Public ReadOnly Property OriginalActiv_YN() As String
      Get
         Return m_OrgActiv_YN
      End Get
   End Property

   Private m_OldActiv_YN As String

   ''' <summary>
   ''' The email address is stored as typed, and no format check is made in this class.
   ''' </summary>
   Private m_Email_TX As String
   Public Property Email_TX() As String
      Get
         Return m_Email_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Email_TX) = True Then
            m_Email_TX = Value
            NotifyPropertyChanged("Email_TX")
         ElseIf String.IsNullOrEmpty(m_Email_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Email_TX = Value
            NotifyPropertyChanged("Email_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Email_TX) = False AndAlso Not Value.Equals(m_Email_TX) = True Then
            m_Email_TX = Value
            NotifyPropertyChanged("Email_TX")
         End If

      End Set
   End Property

   Private m_OrgEmail_TX As String
   Public ReadOnly Property OriginalEmail_TX() As String
      Get
         Return m_OrgEmail_TX
      End Get
   End Property

   Private m_OldEmail_TX As String

   ''' <summary>
   ''' Besides the setter, Validate, the field constructor and CancelEdit write this field directly.
   ''' None of those writes raises a notification.
   ''' </summary>
   Private m_Email_Password_TX As String
   ''' <summary>
   ''' The setter stores whatever it is given. Encryption happens only in Validate, so until then
   ''' the field can hold plain text.
   ''' </summary>
   Public Property Email_Password_TX() As String
      Get
         Return m_Email_Password_TX
      End Get
      Set(ByVal Value As String)
         ' An emptied password reaches the second branch and is stored as empty. The encryption
         ' step in Validate skips empty values, so it stays empty.
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Email_Password_TX) = True Then
            m_Email_Password_TX = Value
            NotifyPropertyChanged("Email_Password_TX")
         ElseIf String.IsNullOrEmpty(m_Email_Password_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Email_Password_TX = Value
            NotifyPropertyChanged("Email_Password_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Email_Password_TX) = False AndAlso Not Value.Equals(m_Email_Password_TX) = True Then
            m_Email_Password_TX = Value
            NotifyPropertyChanged("Email_Password_TX")
         End If

      End Set
   End Property

   ''' <summary>
   ''' The encryption step in Validate compares against this value to decide whether the password
   ''' was changed.
   ''' </summary>
   Private m_OrgEmail_Password_TX As String
   ''' <summary>
   ''' This is the only Original property that this class itself reads.
   ''' </summary>
   Public ReadOnly Property OriginalEmail_Password_TX() As String
      Get
         Return m_OrgEmail_Password_TX
      End Get
   End Property

   ''' <summary>
   ''' CancelEdit restores from this field, which can bring back plain text if the snapshot was
   ''' taken before Validate encrypted the value.
   ''' </summary>
   Private m_OldEmail_Password_TX As String

   ''' <summary>
   ''' Address, city, state, zip and country are free text under the shared string setter rule, and
   ''' nothing checks them against each other.
   ''' </summary>
   Private m_Address_TX As String
   Public Property Address_TX() As String
      Get
         Return m_Address_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Address_TX) = True Then
            m_Address_TX = Value
            NotifyPropertyChanged("Address_TX")
         ElseIf String.IsNullOrEmpty(m_Address_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Address_TX = Value
            NotifyPropertyChanged("Address_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Address_TX) = False AndAlso Not Value.Equals(m_Address_TX) = True Then
            m_Address_TX = Value
            NotifyPropertyChanged("Address_TX")
         End If

      End Set
   End Property

   Private m_OrgAddress_TX As String
   Public ReadOnly Property OriginalAddress_TX() As String
      Get
         Return m_OrgAddress_TX
      End Get
   End Property

   Private m_OldAddress_TX As String

   ''' <summary>
   ''' City_TX is tracked, sent and cloned like the other address parts, with no lookup or
   ''' normalisation.
   ''' </summary>
   Private m_City_TX As String
   Public Property City_TX() As String
      Get
         Return m_City_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_City_TX) = True Then
            m_City_TX = Value
            NotifyPropertyChanged("City_TX")
         ElseIf String.IsNullOrEmpty(m_City_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_City_TX = Value
            NotifyPropertyChanged("City_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_City_TX) = False AndAlso Not Value.Equals(m_City_TX) = True Then
            m_City_TX = Value
            NotifyPropertyChanged("City_TX")
         End If

      End Set
   End Property

   Private m_OrgCity_TX As String
   Public ReadOnly Property OriginalCity_TX() As String
      Get
         Return m_OrgCity_TX
      End Get
   End Property

   Private m_OldCity_TX As String

   ''' <summary>
   ''' State_TX accepts any text, so an abbreviation and a full name are simply different values.
   ''' </summary>
   Private m_State_TX As String
   Public Property State_TX() As String
      Get
         Return m_State_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_State_TX) = True Then
            m_State_TX = Value
            NotifyPropertyChanged("State_TX")
         ElseIf String.IsNullOrEmpty(m_State_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_State_TX = Value
            NotifyPropertyChanged("State_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_State_TX) = False AndAlso Not Value.Equals(m_State_TX) = True Then
            m_State_TX = Value
            NotifyPropertyChanged("State_TX")
         End If

      End Set
   End Property

   Private m_OrgState_TX As String
   Public ReadOnly Property OriginalState_TX() As String
      Get
         Return m_OrgState_TX
      End Get
   End Property

   Private m_OldState_TX As String

   ''' <summary>
   ''' Zip_TX is a string, so leading zeros such as "02134" are kept and compared as text.
   ''' </summary>
   Private m_Zip_TX As String
   Public Property Zip_TX() As String
      Get
         Return m_Zip_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Zip_TX) = True Then
            m_Zip_TX = Value
            NotifyPropertyChanged("Zip_TX")
         ElseIf String.IsNullOrEmpty(m_Zip_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Zip_TX = Value
            NotifyPropertyChanged("Zip_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Zip_TX) = False AndAlso Not Value.Equals(m_Zip_TX) = True Then
            m_Zip_TX = Value
            NotifyPropertyChanged("Zip_TX")
         End If

      End Set
   End Property

   Private m_OrgZip_TX As String
   Public ReadOnly Property OriginalZip_TX() As String
      Get
         Return m_OrgZip_TX
      End Get
   End Property

   Private m_OldZip_TX As String

   ''' <summary>
   ''' Country_TX is the last address field. Changing it raises its own notification only, with no
   ''' effect on the other address parts.
   ''' </summary>
   Private m_Country_TX As String
   Public Property Country_TX() As String
      Get
         Return m_Country_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Country_TX) = True Then
            m_Country_TX = Value
            NotifyPropertyChanged("Country_TX")
         ElseIf String.IsNullOrEmpty(m_Country_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Country_TX = Value
            NotifyPropertyChanged("Country_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Country_TX) = False AndAlso Not Value.Equals(m_Country_TX) = True Then
            m_Country_TX = Value
            NotifyPropertyChanged("Country_TX")
         End If

      End Set
   End Property

   Private m_OrgCountry_TX As String
   Public ReadOnly Property OriginalCountry_TX() As String
      Get
         Return m_OrgCountry_TX
      End Get
   End Property

   Private m_OldCountry_TX As String

   ''' <summary>
   ''' Hash_Tx is stored as given. This class neither computes nor compares hashes.
   ''' </summary>
   Private m_Hash_Tx As String
   Public Property Hash_Tx() As String
      Get
         Return m_Hash_Tx
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Hash_Tx) = True Then
            m_Hash_Tx = Value
            NotifyPropertyChanged("Hash_Tx")
         ElseIf String.IsNullOrEmpty(m_Hash_Tx) = False And String.IsNullOrEmpty(Value) = True Then
            m_Hash_Tx = Value
            NotifyPropertyChanged("Hash_Tx")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Hash_Tx) = False AndAlso Not Value.Equals(m_Hash_Tx) = True Then
            m_Hash_Tx = Value
            NotifyPropertyChanged("Hash_Tx")
         End If

      End Set
   End Property

   Private m_OrgHash_Tx As String
   Public ReadOnly Property OriginalHash_Tx() As String
      Get
         Return m_OrgHash_Tx
      End Get
   End Property

   Private m_OldHash_Tx As String

   ''' <summary>
   ''' Salt_Tx passes through the DTO and clone paths unchanged, so a clone carries the same hash
   ''' and salt as its source.
   ''' </summary>
   Private m_Salt_Tx As String
   Public Property Salt_Tx() As String
      Get
         Return m_Salt_Tx
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Salt_Tx) = True Then
            m_Salt_Tx = Value
            NotifyPropertyChanged("Salt_Tx")
         ElseIf String.IsNullOrEmpty(m_Salt_Tx) = False And String.IsNullOrEmpty(Value) = True Then
            m_Salt_Tx = Value
            NotifyPropertyChanged("Salt_Tx")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Salt_Tx) = False AndAlso Not Value.Equals(m_Salt_Tx) = True Then
            m_Salt_Tx = Value
            NotifyPropertyChanged("Salt_Tx")
         End If

      End Set
   End Property

   Private m_OrgSalt_Tx As String
   Public ReadOnly Property OriginalSalt_Tx() As String
      Get
         Return m_OrgSalt_Tx
      End Get
   End Property

   Private m_OldSalt_Tx As String

   ''' <summary>
   ''' Fails_Nr is a Nullable Decimal that nothing in this class increments or resets.
   ''' </summary>
   Private m_Fails_Nr As Nullable(Of Decimal)
   Public Property Fails_Nr() As Nullable(Of Decimal)
      Get
         If m_Fails_Nr.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_Fails_Nr.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue = True And m_Fails_Nr.HasValue = False Then
            m_Fails_Nr = Value
            NotifyPropertyChanged("Fails_Nr")
         ElseIf m_Fails_Nr.HasValue = True And Value.HasValue = False Then
            m_Fails_Nr = Value
            NotifyPropertyChanged("Fails_Nr")
         ElseIf Value.HasValue = True AndAlso m_Fails_Nr.HasValue = True AndAlso Not Value.Equals(m_Fails_Nr) = True Then
            m_Fails_Nr = Value
            NotifyPropertyChanged("Fails_Nr")
         End If
      End Set
   End Property

   Private m_OrgFails_Nr As Nullable(Of Decimal)
   Public ReadOnly Property OriginalFails_Nr() As Nullable(Of Decimal)
      Get
         Return m_OrgFails_Nr
      End Get
   End Property

   Private m_OldFails_Nr As Nullable(Of Decimal)

   ''' <summary>
   ''' ChangeLoginPw_YN is carried as text, with no allowed set of values enforced here.
   ''' </summary>
   Private m_ChangeLoginPw_YN As String
   Public Property ChangeLoginPw_YN() As String
      Get
         Return m_ChangeLoginPw_YN
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ChangeLoginPw_YN) = True Then
            m_ChangeLoginPw_YN = Value
            NotifyPropertyChanged("ChangeLoginPw_YN")
         ElseIf String.IsNullOrEmpty(m_ChangeLoginPw_YN) = False And String.IsNullOrEmpty(Value) = True Then
            m_ChangeLoginPw_YN = Value
            NotifyPropertyChanged("ChangeLoginPw_YN")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_ChangeLoginPw_YN) = False AndAlso Not Value.Equals(m_ChangeLoginPw_YN) = True Then
            m_ChangeLoginPw_YN = Value
            NotifyPropertyChanged("ChangeLoginPw_YN")
         End If

      End Set
   End Property

   Private m_OrgChangeLoginPw_YN As String
   Public ReadOnly Property OriginalChangeLoginPw_YN() As String
      Get
         Return m_OrgChangeLoginPw_YN
      End Get
   End Property

   Private m_OldChangeLoginPw_YN As String

   ''' <summary>
   ''' UserNum is stored as text, so "7" and "007" are different numbers to both the setter and the
   ''' duplicate query.
   ''' </summary>
   Private m_UserNum As String
   ''' <summary>
   ''' Validate matches on the literal "UserNum", so a rename must keep that string in step.
   ''' </summary>
   Public Property UserNum() As String
      Get
         Return m_UserNum
      End Get
      Set(ByVal Value As String)
         ' A change here raises a "UserNum" notification. The duplicate check happens only when
         ' Validate is called with that name.
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_UserNum) = True Then
            m_UserNum = Value
            NotifyPropertyChanged("UserNum")
         ElseIf String.IsNullOrEmpty(m_UserNum) = False And String.IsNullOrEmpty(Value) = True Then
            m_UserNum = Value
            NotifyPropertyChanged("UserNum")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_UserNum) = False AndAlso Not Value.Equals(m_UserNum) = True Then
            m_UserNum = Value
            NotifyPropertyChanged("UserNum")
         End If

      End Set
   End Property

   Private m_OrgUserNum As String
   Public ReadOnly Property OriginalUserNum() As String
      Get
         Return m_OrgUserNum
      End Get
   End Property

   Private m_OldUserNum As String

   ''' <summary>
   ''' Ref_Password_CD is copied along every path but is not read by any logic in this class.
   ''' </summary>
   Private m_Ref_Password_CD As String
   Public Property Ref_Password_CD() As String
      Get
         Return m_Ref_Password_CD
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Ref_Password_CD) = True Then
            m_Ref_Password_CD = Value
            NotifyPropertyChanged("Ref_Password_CD")
         ElseIf String.IsNullOrEmpty(m_Ref_Password_CD) = False And String.IsNullOrEmpty(Value) = True Then
            m_Ref_Password_CD = Value
            NotifyPropertyChanged("Ref_Password_CD")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Ref_Password_CD) = False AndAlso Not Value.Equals(m_Ref_Password_CD) = True Then
            m_Ref_Password_CD = Value
            NotifyPropertyChanged("Ref_Password_CD")
         End If

      End Set
   End Property

   Private m_OrgRef_Password_CD As String
   Public ReadOnly Property OriginalRef_Password_CD() As String
      Get
         Return m_OrgRef_Password_CD
      End Get
   End Property

   Private m_OldRef_Password_CD As String

   ''' <summary>
   ''' AdminHash_Tx mirrors Hash_Tx: it is stored, tracked, sent and cloned without any processing.
   ''' </summary>
   Private m_AdminHash_Tx As String
   Public Property AdminHash_Tx() As String
      Get
         Return m_AdminHash_Tx
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_AdminHash_Tx) = True Then
            m_AdminHash_Tx = Value
            NotifyPropertyChanged("AdminHash_Tx")
         ElseIf String.IsNullOrEmpty(m_AdminHash_Tx) = False And String.IsNullOrEmpty(Value) = True Then
            m_AdminHash_Tx = Value
            NotifyPropertyChanged("AdminHash_Tx")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_AdminHash_Tx) = False AndAlso Not Value.Equals(m_AdminHash_Tx) = True Then
            m_AdminHash_Tx = Value
            NotifyPropertyChanged("AdminHash_Tx")
         End If

      End Set
   End Property

   Private m_OrgAdminHash_Tx As String
   Public ReadOnly Property OriginalAdminHash_Tx() As String
      Get
         Return m_OrgAdminHash_Tx
      End Get
   End Property

   Private m_OldAdminHash_Tx As String

   ''' <summary>
   ''' AdminSalt_Tx mirrors Salt_Tx, so a clone also receives the source's admin salt.
   ''' </summary>
   Private m_AdminSalt_Tx As String
   Public Property AdminSalt_Tx() As String
      Get
         Return m_AdminSalt_Tx
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_AdminSalt_Tx) = True Then
            m_AdminSalt_Tx = Value
            NotifyPropertyChanged("AdminSalt_Tx")
         ElseIf String.IsNullOrEmpty(m_AdminSalt_Tx) = False And String.IsNullOrEmpty(Value) = True Then
            m_AdminSalt_Tx = Value
            NotifyPropertyChanged("AdminSalt_Tx")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_AdminSalt_Tx) = False AndAlso Not Value.Equals(m_AdminSalt_Tx) = True Then
            m_AdminSalt_Tx = Value
            NotifyPropertyChanged("AdminSalt_Tx")
         End If

      End Set
   End Property

   Private m_OrgAdminSalt_Tx As String
   Public ReadOnly Property OriginalAdminSalt_Tx() As String
      Get
         Return m_OrgAdminSalt_Tx
      End Get
   End Property

   Private m_OldAdminSalt_Tx As String

   ''' <summary>
   ''' AdminFails_Nr, like Fails_Nr, is only carried and is never counted here.
   ''' </summary>
   Private m_AdminFails_Nr As Nullable(Of Decimal)
   Public Property AdminFails_Nr() As Nullable(Of Decimal)
      Get
         If m_AdminFails_Nr.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_AdminFails_Nr.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue = True And m_AdminFails_Nr.HasValue = False Then
            m_AdminFails_Nr = Value
            NotifyPropertyChanged("AdminFails_Nr")
         ElseIf m_AdminFails_Nr.HasValue = True And Value.HasValue = False Then
            m_AdminFails_Nr = Value
            NotifyPropertyChanged("AdminFails_Nr")
         ElseIf Value.HasValue = True AndAlso m_AdminFails_Nr.HasValue = True AndAlso Not Value.Equals(m_AdminFails_Nr) = True Then
            m_AdminFails_Nr = Value
            NotifyPropertyChanged("AdminFails_Nr")
         End If
      End Set
   End Property

   Private m_OrgAdminFails_Nr As Nullable(Of Decimal)
   Public ReadOnly Property OriginalAdminFails_Nr() As Nullable(Of Decimal)
      Get
         Return m_OrgAdminFails_Nr
      End Get
   End Property

   Private m_OldAdminFails_Nr As Nullable(Of Decimal)

   ''' <summary>
   ''' AdminRef_Password_CD is carried alongside Ref_Password_CD, and neither is read by logic in
   ''' this class.
   ''' </summary>
   Private m_AdminRef_Password_CD As String
   Public Property AdminRef_Password_CD() As String
      Get
         Return m_AdminRef_Password_CD
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_AdminRef_Password_CD) = True Then
            m_AdminRef_Password_CD = Value
            NotifyPropertyChanged("AdminRef_Password_CD")
         ElseIf String.IsNullOrEmpty(m_AdminRef_Password_CD) = False And String.IsNullOrEmpty(Value) = True Then
            m_AdminRef_Password_CD = Value
            NotifyPropertyChanged("AdminRef_Password_CD")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_AdminRef_Password_CD) = False AndAlso Not Value.Equals(m_AdminRef_Password_CD) = True Then
            m_AdminRef_Password_CD = Value
            NotifyPropertyChanged("AdminRef_Password_CD")
         End If

      End Set
   End Property

   Private m_OrgAdminRef_Password_CD As String
   Public ReadOnly Property OriginalAdminRef_Password_CD() As String
      Get
         Return m_OrgAdminRef_Password_CD
      End Get
   End Property

   Private m_OldAdminRef_Password_CD As String

   ''' <summary>
   ''' AdminUserPwId is a Nullable Decimal tracked like the other ids. Nothing here resolves it to
   ''' another record.
   ''' </summary>
   Private m_AdminUserPwId As Nullable(Of Decimal)
   Public Property AdminUserPwId() As Nullable(Of Decimal)
      Get
         If m_AdminUserPwId.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_AdminUserPwId.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue = True And m_AdminUserPwId.HasValue = False Then
            m_AdminUserPwId = Value
            NotifyPropertyChanged("AdminUserPwId")
         ElseIf m_AdminUserPwId.HasValue = True And Value.HasValue = False Then
            m_AdminUserPwId = Value
            NotifyPropertyChanged("AdminUserPwId")
         ElseIf Value.HasValue = True AndAlso m_AdminUserPwId.HasValue = True AndAlso Not Value.Equals(m_AdminUserPwId) = True Then
            m_AdminUserPwId = Value
            NotifyPropertyChanged("AdminUserPwId")
         End If
      End Set
   End Property

   Private m_OrgAdminUserPwId As Nullable(Of Decimal)
   Public ReadOnly Property OriginalAdminUserPwId() As Nullable(Of Decimal)
      Get
         Return m_OrgAdminUserPwId
      End Get
   End Property

   Private m_OldAdminUserPwId As Nullable(Of Decimal)

   ''' <summary>
   ''' ChangeAdminPw_YN is text, like ChangeLoginPw_YN, and has no enforced values.
   ''' </summary>
   Private m_ChangeAdminPw_YN As String
   Public Property ChangeAdminPw_YN() As String
      Get
         Return m_ChangeAdminPw_YN
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ChangeAdminPw_YN) = True Then
            m_ChangeAdminPw_YN = Value
            NotifyPropertyChanged("ChangeAdminPw_YN")
         ElseIf String.IsNullOrEmpty(m_ChangeAdminPw_YN) = False And String.IsNullOrEmpty(Value) = True Then
            m_ChangeAdminPw_YN = Value
            NotifyPropertyChanged("ChangeAdminPw_YN")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_ChangeAdminPw_YN) = False AndAlso Not Value.Equals(m_ChangeAdminPw_YN) = True Then
            m_ChangeAdminPw_YN = Value
            NotifyPropertyChanged("ChangeAdminPw_YN")
         End If

      End Set
   End Property

   Private m_OrgChangeAdminPw_YN As String
   Public ReadOnly Property OriginalChangeAdminPw_YN() As String
      Get
         Return m_OrgChangeAdminPw_YN
      End Get
   End Property

   Private m_OldChangeAdminPw_YN As String

   ''' <summary>
   ''' Phone numbers are kept as text, so punctuation and spaces are preserved and compared
   ''' literally by the setter.
   ''' </summary>
   Private m_Home_Phone As String
   Public Property Home_Phone() As String
      Get
         Return m_Home_Phone
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Home_Phone) = True Then
            m_Home_Phone = Value
            NotifyPropertyChanged("Home_Phone")
         ElseIf String.IsNullOrEmpty(m_Home_Phone) = False And String.IsNullOrEmpty(Value) = True Then
            m_Home_Phone = Value
            NotifyPropertyChanged("Home_Phone")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Home_Phone) = False AndAlso Not Value.Equals(m_Home_Phone) = True Then
            m_Home_Phone = Value
            NotifyPropertyChanged("Home_Phone")
         End If

      End Set
   End Property

   Private m_OrgHome_Phone As String
   Public ReadOnly Property OriginalHome_Phone() As String
      Get
         Return m_OrgHome_Phone
      End Get
   End Property

   Private m_OldHome_Phone As String

   ''' <summary>
   ''' Home_Extension is independent of Home_Phone. Clearing the phone does not clear its extension.
   ''' </summary>
   Private m_Home_Extension As String
   Public Property Home_Extension() As String
      Get
         Return m_Home_Extension
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Home_Extension) = True Then
            m_Home_Extension = Value
            NotifyPropertyChanged("Home_Extension")
         ElseIf String.IsNullOrEmpty(m_Home_Extension) = False And String.IsNullOrEmpty(Value) = True Then
            m_Home_Extension = Value
            NotifyPropertyChanged("Home_Extension")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Home_Extension) = False AndAlso Not Value.Equals(m_Home_Extension) = True Then
            m_Home_Extension = Value
            NotifyPropertyChanged("Home_Extension")
         End If

      End Set
   End Property

   Private m_OrgHome_Extension As String
   Public ReadOnly Property OriginalHome_Extension() As String
      Get
         Return m_OrgHome_Extension
      End Get
   End Property

   Private m_OldHome_Extension As String

   ''' <summary>
   ''' Cell_Phone follows the same text rule as Home_Phone.
   ''' </summary>
   Private m_Cell_Phone As String
   Public Property Cell_Phone() As String
      Get
         Return m_Cell_Phone
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Cell_Phone) = True Then
            m_Cell_Phone = Value
            NotifyPropertyChanged("Cell_Phone")
         ElseIf String.IsNullOrEmpty(m_Cell_Phone) = False And String.IsNullOrEmpty(Value) = True Then
            m_Cell_Phone = Value
            NotifyPropertyChanged("Cell_Phone")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Cell_Phone) = False AndAlso Not Value.Equals(m_Cell_Phone) = True Then
            m_Cell_Phone = Value
            NotifyPropertyChanged("Cell_Phone")
         End If

      End Set
   End Property

   Private m_OrgCell_Phone As String
   Public ReadOnly Property OriginalCell_Phone() As String
      Get
         Return m_OrgCell_Phone
      End Get
   End Property

   Private m_OldCell_Phone As String

   ''' <summary>
   ''' Cell_Extension is independent of Cell_Phone and is cleared only when set empty itself.
   ''' </summary>
   Private m_Cell_Extension As String
   Public Property Cell_Extension() As String
      Get
         Return m_Cell_Extension
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Cell_Extension) = True Then
            m_Cell_Extension = Value
            NotifyPropertyChanged("Cell_Extension")
         ElseIf String.IsNullOrEmpty(m_Cell_Extension) = False And String.IsNullOrEmpty(Value) = True Then
            m_Cell_Extension = Value
            NotifyPropertyChanged("Cell_Extension")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Cell_Extension) = False AndAlso Not Value.Equals(m_Cell_Extension) = True Then
            m_Cell_Extension = Value
            NotifyPropertyChanged("Cell_Extension")
         End If

      End Set
   End Property

   Private m_OrgCell_Extension As String
   Public ReadOnly Property OriginalCell_Extension() As String
      Get
         Return m_OrgCell_Extension
      End Get
   End Property

   Private m_OldCell_Extension As String

   ''' <summary>
   ''' Validate registers "Store_ID" by this literal name as a required field.
   ''' </summary>
   Private m_Store_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' LoadDefaults fills this from UserInfo when that value is above zero.
   ''' </summary>
   Public Property Store_ID() As Nullable(Of Decimal)
      Get
         If m_Store_ID.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_Store_ID.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         ' Decimal ids compare by value, so 3 and 3.0 count as the same store and raise no
         ' notification.
         If Value.HasValue = True And m_Store_ID.HasValue = False Then
            m_Store_ID = Value
            NotifyPropertyChanged("Store_ID")
         ElseIf m_Store_ID.HasValue = True And Value.HasValue = False Then
            m_Store_ID = Value
            NotifyPropertyChanged("Store_ID")
         ElseIf Value.HasValue = True AndAlso m_Store_ID.HasValue = True AndAlso Not Value.Equals(m_Store_ID) = True Then
            m_Store_ID = Value
            NotifyPropertyChanged("Store_ID")
         End If
      End Set
   End Property

   Private m_OrgStore_ID As Nullable(Of Decimal)
   Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgStore_ID
      End Get
   End Property

   Private m_OldStore_ID As Nullable(Of Decimal)

   ''' <summary>
   ''' Locked_YN and Locked_DT are independent fields. Setting one does not update the other.
   ''' </summary>
   Private m_Locked_YN As String
   Public Property Locked_YN() As String
      Get
         Return m_Locked_YN
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Locked_YN) = True Then
            m_Locked_YN = Value
            NotifyPropertyChanged("Locked_YN")
         ElseIf String.IsNullOrEmpty(m_Locked_YN) = False And String.IsNullOrEmpty(Value) = True Then
            m_Locked_YN = Value
            NotifyPropertyChanged("Locked_YN")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Locked_YN) = False AndAlso Not Value.Equals(m_Locked_YN) = True Then
            m_Locked_YN = Value
            NotifyPropertyChanged("Locked_YN")
         End If

      End Set
   End Property

   Private m_OrgLocked_YN As String
   Public ReadOnly Property OriginalLocked_YN() As String
      Get
         Return m_OrgLocked_YN
      End Get
   End Property

   Private m_OldLocked_YN As String

   ''' <summary>
   ''' Locked_DT can hold a date while Locked_YN is empty or any other text, because nothing here
   ''' ties them together.
   ''' </summary>
   Private m_Locked_DT As Nullable(Of DateTime)
   Public Property Locked_DT() As Nullable(Of DateTime)
      Get
         If m_Locked_DT.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of DateTime)(m_Locked_DT.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of DateTime))
         If Value.HasValue = True And m_Locked_DT.HasValue = False Then
            m_Locked_DT = Value
            NotifyPropertyChanged("Locked_DT")
         ElseIf m_Locked_DT.HasValue = True And Value.HasValue = False Then
            m_Locked_DT = Value
            NotifyPropertyChanged("Locked_DT")
         ElseIf Value.HasValue = True AndAlso m_Locked_DT.HasValue = True AndAlso Not Value.Equals(m_Locked_DT) = True Then
            m_Locked_DT = Value
            NotifyPropertyChanged("Locked_DT")
         End If
      End Set
   End Property

   Private m_OrgLocked_DT As Nullable(Of DateTime)
   Public ReadOnly Property OriginalLocked_DT() As Nullable(Of DateTime)
      Get
         Return m_OrgLocked_DT
      End Get
   End Property

   Private m_OldLocked_DT As Nullable(Of DateTime)

   ''' <summary>
   ''' UserPwId is tracked like the other Nullable Decimal ids, and nothing here resolves it.
   ''' </summary>
   Private m_UserPwId As Nullable(Of Decimal)
   Public Property UserPwId() As Nullable(Of Decimal)
      Get
         If m_UserPwId.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_UserPwId.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue = True And m_UserPwId.HasValue = False Then
            m_UserPwId = Value
            NotifyPropertyChanged("UserPwId")
         ElseIf m_UserPwId.HasValue = True And Value.HasValue = False Then
            m_UserPwId = Value
            NotifyPropertyChanged("UserPwId")
         ElseIf Value.HasValue = True AndAlso m_UserPwId.HasValue = True AndAlso Not Value.Equals(m_UserPwId) = True Then
            m_UserPwId = Value
            NotifyPropertyChanged("UserPwId")
         End If
      End Set
   End Property

   Private m_OrgUserPwId As Nullable(Of Decimal)
   Public ReadOnly Property OriginalUserPwId() As Nullable(Of Decimal)
      Get
         Return m_OrgUserPwId
      End Get
   End Property

   Private m_OldUserPwId As Nullable(Of Decimal)

   ''' <summary>
   ''' Validate registers "Warehouse_ID" by this literal name as a required field.
   ''' </summary>
   Private m_Warehouse_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' LoadDefaults fills this from UserInfo separately from Store_ID, so one can be set while the
   ''' other stays empty.
   ''' </summary>
   Public Property Warehouse_ID() As Nullable(Of Decimal)
      Get
         If m_Warehouse_ID.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue = True And m_Warehouse_ID.HasValue = False Then
            m_Warehouse_ID = Value
            NotifyPropertyChanged("Warehouse_ID")
         ElseIf m_Warehouse_ID.HasValue = True And Value.HasValue = False Then
            m_Warehouse_ID = Value
            NotifyPropertyChanged("Warehouse_ID")
         ElseIf Value.HasValue = True AndAlso m_Warehouse_ID.HasValue = True AndAlso Not Value.Equals(m_Warehouse_ID) = True Then
            m_Warehouse_ID = Value
            NotifyPropertyChanged("Warehouse_ID")
         End If
      End Set
   End Property

   Private m_OrgWarehouse_ID As Nullable(Of Decimal)
   Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgWarehouse_ID
      End Get
   End Property

   Private m_OldWarehouse_ID As Nullable(Of Decimal)

   ''' <summary>
   ''' The custom fields are generic slots. This class attaches no meaning or rule to them beyond
   ''' the shared setters.
   ''' </summary>
   Private m_lblCustomDropdown1 As String
   Public Property lblCustomDropdown1() As String
      Get
         Return m_lblCustomDropdown1
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown1) = True Then
            m_lblCustomDropdown1 = Value
            NotifyPropertyChanged("lblCustomDropdown1")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown1) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown1 = Value
            NotifyPropertyChanged("lblCustomDropdown1")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown1) = False AndAlso Not Value.Equals(m_lblCustomDropdown1) = True Then
            m_lblCustomDropdown1 = Value
            NotifyPropertyChanged("lblCustomDropdown1")
         End If

      End Set
   End Property

   Private m_OrglblCustomDropdown1 As String
   Public ReadOnly Property OriginallblCustomDropdown1() As String
      Get
         Return m_OrglblCustomDropdown1
      End Get
   End Property

   Private m_OldlblCustomDropdown1 As String

   ''' <summary>
   ''' lblCustomDropdown2 through 8 repeat the pattern of slot 1, each raising a notification under
   ''' its own property name.
   ''' </summary>
   Private m_lblCustomDropdown2 As String
   Public Property lblCustomDropdown2() As String
      Get
         Return m_lblCustomDropdown2
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown2) = True Then
            m_lblCustomDropdown2 = Value
            NotifyPropertyChanged("lblCustomDropdown2")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown2) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown2 = Value
            NotifyPropertyChanged("lblCustomDropdown2")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown2) = False AndAlso Not Value.Equals(m_lblCustomDropdown2) = True Then
            m_lblCustomDropdown2 = Value
            NotifyPropertyChanged("lblCustomDropdown2")
         End If

      End Set
   End Property

   Private m_OrglblCustomDropdown2 As String
   Public ReadOnly Property OriginallblCustomDropdown2() As String
      Get
         Return m_OrglblCustomDropdown2
      End Get
   End Property

   Private m_OldlblCustomDropdown2 As String

   Private m_lblCustomDropdown3 As String
   Public Property lblCustomDropdown3() As String
      Get
         Return m_lblCustomDropdown3
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown3) = True Then
            m_lblCustomDropdown3 = Value
            NotifyPropertyChanged("lblCustomDropdown3")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown3) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown3 = Value
            NotifyPropertyChanged("lblCustomDropdown3")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown3) = False AndAlso Not Value.Equals(m_lblCustomDropdown3) = True Then
            m_lblCustomDropdown3 = Value
            NotifyPropertyChanged("lblCustomDropdown3")
         End If

      End Set
   End Property

   Private m_OrglblCustomDropdown3 As String
   Public ReadOnly Property OriginallblCustomDropdown3() As String
      Get
         Return m_OrglblCustomDropdown3
      End Get
   End Property

   Private m_OldlblCustomDropdown3 As String

   Private m_lblCustomDropdown4 As String
   Public Property lblCustomDropdown4() As String
      Get
         Return m_lblCustomDropdown4
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown4) = True Then
            m_lblCustomDropdown4 = Value
            NotifyPropertyChanged("lblCustomDropdown4")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown4) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown4 = Value
            NotifyPropertyChanged("lblCustomDropdown4")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown4) = False AndAlso Not Value.Equals(m_lblCustomDropdown4) = True Then
            m_lblCustomDropdown4 = Value
            NotifyPropertyChanged("lblCustomDropdown4")
         End If

      End Set
   End Property

   Private m_OrglblCustomDropdown4 As String
   Public ReadOnly Property OriginallblCustomDropdown4() As String
      Get
         Return m_OrglblCustomDropdown4
      End Get
   End Property

   Private m_OldlblCustomDropdown4 As String

   Private m_lblCustomDropdown5 As String
   Public Property lblCustomDropdown5() As String
      Get
         Return m_lblCustomDropdown5
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown5) = True Then
            m_lblCustomDropdown5 = Value
            NotifyPropertyChanged("lblCustomDropdown5")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown5) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown5 = Value
            NotifyPropertyChanged("lblCustomDropdown5")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown5) = False AndAlso Not Value.Equals(m_lblCustomDropdown5) = True Then
            m_lblCustomDropdown5 = Value
            NotifyPropertyChanged("lblCustomDropdown5")
         End If

      End Set
   End Property

   Private m_OrglblCustomDropdown5 As String
   Public ReadOnly Property OriginallblCustomDropdown5() As String
      Get
         Return m_OrglblCustomDropdown5
      End Get
   End Property

   Private m_OldlblCustomDropdown5 As String

   Private m_lblCustomDropdown6 As String
   Public Property lblCustomDropdown6() As String
      Get
         Return m_lblCustomDropdown6
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown6) = True Then
            m_lblCustomDropdown6 = Value
            NotifyPropertyChanged("lblCustomDropdown6")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown6) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown6 = Value
            NotifyPropertyChanged("lblCustomDropdown6")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown6) = False AndAlso Not Value.Equals(m_lblCustomDropdown6) = True Then
            m_lblCustomDropdown6 = Value
            NotifyPropertyChanged("lblCustomDropdown6")
         End If
      End Set
   End Property

   Private m_OrglblCustomDropdown6 As String
   Public ReadOnly Property OriginallblCustomDropdown6() As String
      Get
         Return m_OrglblCustomDropdown6
      End Get
   End Property

   Private m_OldlblCustomDropdown6 As String

   Private m_lblCustomDropdown7 As String
   Public Property lblCustomDropdown7() As String
      Get
         Return m_lblCustomDropdown7
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown7) = True Then
            m_lblCustomDropdown7 = Value
            NotifyPropertyChanged("lblCustomDropdown7")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown7) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown7 = Value
            NotifyPropertyChanged("lblCustomDropdown7")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown7) = False AndAlso Not Value.Equals(m_lblCustomDropdown7) = True Then
            m_lblCustomDropdown7 = Value
            NotifyPropertyChanged("lblCustomDropdown7")
         End If

      End Set
   End Property

   Private m_OrglblCustomDropdown7 As String
   Public ReadOnly Property OriginallblCustomDropdown7() As String
      Get
         Return m_OrglblCustomDropdown7
      End Get
   End Property

   Private m_OldlblCustomDropdown7 As String

   Private m_lblCustomDropdown8 As String
   Public Property lblCustomDropdown8() As String
      Get
         Return m_lblCustomDropdown8
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomDropdown8) = True Then
            m_lblCustomDropdown8 = Value
            NotifyPropertyChanged("lblCustomDropdown8")
         ElseIf String.IsNullOrEmpty(m_lblCustomDropdown8) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomDropdown8 = Value
            NotifyPropertyChanged("lblCustomDropdown8")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown8) = False AndAlso Not Value.Equals(m_lblCustomDropdown8) = True Then
            m_lblCustomDropdown8 = Value
            NotifyPropertyChanged("lblCustomDropdown8")
         End If

      End Set
   End Property

   Private m_OrglblCustomDropdown8 As String
   Public ReadOnly Property OriginallblCustomDropdown8() As String
      Get
         Return m_OrglblCustomDropdown8
      End Get
   End Property

   Private m_OldlblCustomDropdown8 As String

   ''' <summary>
   ''' lblCustomText9 is a free text slot with the same Nothing/"" rule as the dropdown slots.
   ''' </summary>
   Private m_lblCustomText9 As String
   Public Property lblCustomText9() As String
      Get
         Return m_lblCustomText9
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomText9) = True Then
            m_lblCustomText9 = Value
            NotifyPropertyChanged("lblCustomText9")
         ElseIf String.IsNullOrEmpty(m_lblCustomText9) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomText9 = Value
            NotifyPropertyChanged("lblCustomText9")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomText9) = False AndAlso Not Value.Equals(m_lblCustomText9) = True Then
            m_lblCustomText9 = Value
            NotifyPropertyChanged("lblCustomText9")
         End If

      End Set
   End Property

   Private m_OrglblCustomText9 As String
   Public ReadOnly Property OriginallblCustomText9() As String
      Get
         Return m_OrglblCustomText9
      End Get
   End Property

   Private m_OldlblCustomText9 As String

   ''' <summary>
   ''' lblCustomText10 is another free text slot.
   ''' </summary>
   Private m_lblCustomText10 As String
   Public Property lblCustomText10() As String
      Get
         Return m_lblCustomText10
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomText10) = True Then
            m_lblCustomText10 = Value
            NotifyPropertyChanged("lblCustomText10")
         ElseIf String.IsNullOrEmpty(m_lblCustomText10) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomText10 = Value
            NotifyPropertyChanged("lblCustomText10")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomText10) = False AndAlso Not Value.Equals(m_lblCustomText10) = True Then
            m_lblCustomText10 = Value
            NotifyPropertyChanged("lblCustomText10")
         End If

      End Set
   End Property

   Private m_OrglblCustomText10 As String
   Public ReadOnly Property OriginallblCustomText10() As String
      Get
         Return m_OrglblCustomText10
      End Get
   End Property

   Private m_OldlblCustomText10 As String

   ''' <summary>
   ''' lblCustomDate11 is the only DateTime among the custom slots and follows the Nullable DateTime
   ''' setter rule.
   ''' </summary>
   Private m_lblCustomDate11 As Nullable(Of DateTime)
   Public Property lblCustomDate11() As Nullable(Of DateTime)
      Get
         If m_lblCustomDate11.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of DateTime)(m_lblCustomDate11.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of DateTime))
         If Value.HasValue = True And m_lblCustomDate11.HasValue = False Then
            m_lblCustomDate11 = Value
            NotifyPropertyChanged("lblCustomDate11")
         ElseIf m_lblCustomDate11.HasValue = True And Value.HasValue = False Then
            m_lblCustomDate11 = Value
            NotifyPropertyChanged("lblCustomDate11")
         ElseIf Value.HasValue = True AndAlso m_lblCustomDate11.HasValue = True AndAlso Not Value.Equals(m_lblCustomDate11) = True Then
            m_lblCustomDate11 = Value
            NotifyPropertyChanged("lblCustomDate11")
         End If
      End Set
   End Property

   Private m_OrglblCustomDate11 As Nullable(Of DateTime)
   Public ReadOnly Property OriginallblCustomDate11() As Nullable(Of DateTime)
      Get
         Return m_OrglblCustomDate11
      End Get
   End Property

   Private m_OldlblCustomDate11 As Nullable(Of DateTime)

   ''' <summary>
   ''' lblCustomText12 is the last custom slot.
   ''' </summary>
   Private m_lblCustomText12 As String
   Public Property lblCustomText12() As String
      Get
         Return m_lblCustomText12
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_lblCustomText12) = True Then
            m_lblCustomText12 = Value
            NotifyPropertyChanged("lblCustomText12")
         ElseIf String.IsNullOrEmpty(m_lblCustomText12) = False And String.IsNullOrEmpty(Value) = True Then
            m_lblCustomText12 = Value
            NotifyPropertyChanged("lblCustomText12")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_lblCustomText12) = False AndAlso Not Value.Equals(m_lblCustomText12) = True Then
            m_lblCustomText12 = Value
            NotifyPropertyChanged("lblCustomText12")
         End If

      End Set
   End Property

   Private m_OrglblCustomText12 As String
   Public ReadOnly Property OriginallblCustomText12() As String
      Get
         Return m_OrglblCustomText12
      End Get
   End Property

   Private m_OldlblCustomText12 As String

   ''' <summary>
   ''' Card_No_TX is plain text, copied to DTOs and clones like any other field.
   ''' </summary>
   Private m_Card_No_TX As String
   Public Property Card_No_TX() As String
      Get
         Return m_Card_No_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Card_No_TX) = True Then
            m_Card_No_TX = Value
            NotifyPropertyChanged("Card_No_TX")
         ElseIf String.IsNullOrEmpty(m_Card_No_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Card_No_TX = Value
            NotifyPropertyChanged("Card_No_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Card_No_TX) = False AndAlso Not Value.Equals(m_Card_No_TX) = True Then
            m_Card_No_TX = Value
            NotifyPropertyChanged("Card_No_TX")
         End If

      End Set
   End Property

   Private m_OrgCard_No_TX As String
   Public ReadOnly Property OriginalCard_No_TX() As String
      Get
         Return m_OrgCard_No_TX
      End Get
   End Property

   Private m_OldCard_No_TX As String

   ''' <summary>
   ''' Accounting_Link_ID is a string despite its name, so its setter uses the Nothing/"" rule
   ''' instead of HasValue.
   ''' </summary>
   Private m_Accounting_Link_ID As String
   Public Property Accounting_Link_ID() As String
      Get
         Return m_Accounting_Link_ID
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Accounting_Link_ID) = True Then
            m_Accounting_Link_ID = Value
            NotifyPropertyChanged("Accounting_Link_ID")
         ElseIf String.IsNullOrEmpty(m_Accounting_Link_ID) = False And String.IsNullOrEmpty(Value) = True Then
            m_Accounting_Link_ID = Value
            NotifyPropertyChanged("Accounting_Link_ID")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Accounting_Link_ID) = False AndAlso Not Value.Equals(m_Accounting_Link_ID) = True Then
            m_Accounting_Link_ID = Value
            NotifyPropertyChanged("Accounting_Link_ID")
         End If

      End Set
   End Property

   Private m_OrgAccounting_Link_ID As String
   Public ReadOnly Property OriginalAccounting_Link_ID() As String
      Get
         Return m_OrgAccounting_Link_ID
      End Get
   End Property

   Private m_OldAccounting_Link_ID As String

   ''' <summary>
   ''' Warehouse_Name_TX and Store_Name_TX are not kept in step with the ids. LoadDefaults sets
   ''' Store_ID and Warehouse_ID but no name.
   ''' </summary>
   Private m_Warehouse_Name_TX As String
   Public Property Warehouse_Name_TX() As String
      Get
         Return m_Warehouse_Name_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Warehouse_Name_TX) = True Then
            m_Warehouse_Name_TX = Value
            NotifyPropertyChanged("Warehouse_Name_TX")
         ElseIf String.IsNullOrEmpty(m_Warehouse_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Warehouse_Name_TX = Value
            NotifyPropertyChanged("Warehouse_Name_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX) = False AndAlso Not Value.Equals(m_Warehouse_Name_TX) = True Then
            m_Warehouse_Name_TX = Value
            NotifyPropertyChanged("Warehouse_Name_TX")
         End If

      End Set
   End Property

   Private m_OrgWarehouse_Name_TX As String
   Public ReadOnly Property OriginalWarehouse_Name_TX() As String
      Get
         Return m_OrgWarehouse_Name_TX
      End Get
   End Property

   Private m_OldWarehouse_Name_TX As String

   ''' <summary>
   ''' Store_Name_TX changes only when written directly or loaded, never as a side effect of a
   ''' Store_ID change.
   ''' </summary>
   Private m_Store_Name_TX As String
   Public Property Store_Name_TX() As String
      Get
         Return m_Store_Name_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Store_Name_TX) = True Then
            m_Store_Name_TX = Value
            NotifyPropertyChanged("Store_Name_TX")
         ElseIf String.IsNullOrEmpty(m_Store_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Store_Name_TX = Value
            NotifyPropertyChanged("Store_Name_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Store_Name_TX) = False AndAlso Not Value.Equals(m_Store_Name_TX) = True Then
            m_Store_Name_TX = Value
            NotifyPropertyChanged("Store_Name_TX")
         End If

      End Set
   End Property

   Private m_OrgStore_Name_TX As String
   Public ReadOnly Property OriginalStore_Name_TX() As String
      Get
         Return m_OrgStore_Name_TX
      End Get
   End Property

   Private m_OldStore_Name_TX As String

   ''' <summary>
   ''' The email account settings are plain text fields that are tracked and sent without being
   ''' checked against each other.
   ''' </summary>
   Private m_Email_Username_TX As String
   Public Property Email_Username_TX() As String
      Get
         Return m_Email_Username_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Email_Username_TX) = True Then
            m_Email_Username_TX = Value
            NotifyPropertyChanged("Email_Username_TX")
         ElseIf String.IsNullOrEmpty(m_Email_Username_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Email_Username_TX = Value
            NotifyPropertyChanged("Email_Username_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Email_Username_TX) = False AndAlso Not Value.Equals(m_Email_Username_TX) = True Then
            m_Email_Username_TX = Value
            NotifyPropertyChanged("Email_Username_TX")
         End If

      End Set
   End Property

   Private m_OrgEmail_Username_TX As String
   Public ReadOnly Property OriginalEmail_Username_TX() As String
      Get
         Return m_OrgEmail_Username_TX
      End Get
   End Property

   Private m_OldEmail_Username_TX As String

   ''' <summary>
   ''' Server_Port_TX is not parsed, so "25" and " 25" are different values to the setter.
   ''' </summary>
   Private m_Server_Port_TX As String
   Public Property Server_Port_TX() As String
      Get
         Return m_Server_Port_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Server_Port_TX) = True Then
            m_Server_Port_TX = Value
            NotifyPropertyChanged("Server_Port_TX")
         ElseIf String.IsNullOrEmpty(m_Server_Port_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Server_Port_TX = Value
            NotifyPropertyChanged("Server_Port_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Server_Port_TX) = False AndAlso Not Value.Equals(m_Server_Port_TX) = True Then
            m_Server_Port_TX = Value
            NotifyPropertyChanged("Server_Port_TX")
         End If

      End Set
   End Property

   Private m_OrgServer_Port_TX As String
   Public ReadOnly Property OriginalServer_Port_TX() As String
      Get
         Return m_OrgServer_Port_TX
      End Get
   End Property

   Private m_OldServer_Port_TX As String

   ''' <summary>
   ''' Server_URL_TX is stored as given, with no format check.
   ''' </summary>
   Private m_Server_URL_TX As String
   Public Property Server_URL_TX() As String
      Get
         Return m_Server_URL_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Server_URL_TX) = True Then
            m_Server_URL_TX = Value
            NotifyPropertyChanged("Server_URL_TX")
         ElseIf String.IsNullOrEmpty(m_Server_URL_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Server_URL_TX = Value
            NotifyPropertyChanged("Server_URL_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Server_URL_TX) = False AndAlso Not Value.Equals(m_Server_URL_TX) = True Then
            m_Server_URL_TX = Value
            NotifyPropertyChanged("Server_URL_TX")
         End If

      End Set
   End Property

   Private m_OrgServer_URL_TX As String
   Public ReadOnly Property OriginalServer_URL_TX() As String
      Get
         Return m_OrgServer_URL_TX
      End Get
   End Property

   Private m_OldServer_URL_TX As String

   ''' <summary>
   ''' Use_SSL_YN is text, not a Boolean, and nothing here converts it.
   ''' </summary>
   Private m_Use_SSL_YN As String
   Public Property Use_SSL_YN() As String
      Get
         Return m_Use_SSL_YN
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Use_SSL_YN) = True Then
            m_Use_SSL_YN = Value
            NotifyPropertyChanged("Use_SSL_YN")
         ElseIf String.IsNullOrEmpty(m_Use_SSL_YN) = False And String.IsNullOrEmpty(Value) = True Then
            m_Use_SSL_YN = Value
            NotifyPropertyChanged("Use_SSL_YN")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Use_SSL_YN) = False AndAlso Not Value.Equals(m_Use_SSL_YN) = True Then
            m_Use_SSL_YN = Value
            NotifyPropertyChanged("Use_SSL_YN")
         End If

      End Set
   End Property

   Private m_OrgUse_SSL_YN As String
   Public ReadOnly Property OriginalUse_SSL_YN() As String
      Get
         Return m_OrgUse_SSL_YN
      End Get
   End Property

   Private m_OldUse_SSL_YN As String

   ''' <summary>
   ''' Email_From_Display_TX and Email_From_Name_TX are independent text fields with their own
   ''' notifications.
   ''' </summary>
   Private m_Email_From_Display_TX As String
   Public Property Email_From_Display_TX() As String
      Get
         Return m_Email_From_Display_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Email_From_Display_TX) = True Then
            m_Email_From_Display_TX = Value
            NotifyPropertyChanged("Email_From_Display_TX")
         ElseIf String.IsNullOrEmpty(m_Email_From_Display_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Email_From_Display_TX = Value
            NotifyPropertyChanged("Email_From_Display_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Email_From_Display_TX) = False AndAlso Not Value.Equals(m_Email_From_Display_TX) = True Then
            m_Email_From_Display_TX = Value
            NotifyPropertyChanged("Email_From_Display_TX")
         End If

      End Set
   End Property

   Private m_OrgEmail_From_Display_TX As String
   Public ReadOnly Property OriginalEmail_From_Display_TX() As String
      Get
         Return m_OrgEmail_From_Display_TX
      End Get
   End Property

   Private m_OldEmail_From_Display_TX As String

   Private m_Email_From_Name_TX As String
   Public Property Email_From_Name_TX() As String
      Get
         Return m_Email_From_Name_TX
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Email_From_Name_TX) = True Then
            m_Email_From_Name_TX = Value
            NotifyPropertyChanged("Email_From_Name_TX")
         ElseIf String.IsNullOrEmpty(m_Email_From_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
            m_Email_From_Name_TX = Value
            NotifyPropertyChanged("Email_From_Name_TX")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Email_From_Name_TX) = False AndAlso Not Value.Equals(m_Email_From_Name_TX) = True Then
            m_Email_From_Name_TX = Value
            NotifyPropertyChanged("Email_From_Name_TX")
         End If

      End Set
   End Property

   Private m_OrgEmail_From_Name_TX As String
   Public ReadOnly Property OriginalEmail_From_Name_TX() As String
      Get
         Return m_OrgEmail_From_Name_TX
      End Get
   End Property

   Private m_OldEmail_From_Name_TX As String

   ''' <summary>
   ''' Web_User_ID is a Nullable Decimal carried through every path but not read by logic here.
   ''' </summary>
   Private m_Web_User_ID As Nullable(Of Decimal)
   Public Property Web_User_ID() As Nullable(Of Decimal)
      Get
         If m_Web_User_ID.HasValue = False Then
            Return Nothing
         Else
            Return New Nullable(Of Decimal)(m_Web_User_ID.Value)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue = True And m_Web_User_ID.HasValue = False Then
            m_Web_User_ID = Value
            NotifyPropertyChanged("Web_User_ID")
         ElseIf m_Web_User_ID.HasValue = True And Value.HasValue = False Then
            m_Web_User_ID = Value
            NotifyPropertyChanged("Web_User_ID")
         ElseIf Value.HasValue = True AndAlso m_Web_User_ID.HasValue = True AndAlso Not Value.Equals(m_Web_User_ID) = True Then
            m_Web_User_ID = Value
            NotifyPropertyChanged("Web_User_ID")
         End If
      End Set
   End Property

   Private m_OrgWeb_User_ID As Nullable(Of Decimal)
   Public ReadOnly Property OriginalWeb_User_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgWeb_User_ID
      End Get
   End Property

   Private m_OldWeb_User_ID As Nullable(Of Decimal)

   ''' <summary>
   ''' RemoteMobileOrCloudUser_YN is text with no enforced values.
   ''' </summary>
   Private m_RemoteMobileOrCloudUser_YN As String
   Public Property RemoteMobileOrCloudUser_YN() As String
      Get
         Return m_RemoteMobileOrCloudUser_YN
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_RemoteMobileOrCloudUser_YN) = True Then
            m_RemoteMobileOrCloudUser_YN = Value
            NotifyPropertyChanged("RemoteMobileOrCloudUser_YN")
         ElseIf String.IsNullOrEmpty(m_RemoteMobileOrCloudUser_YN) = False And String.IsNullOrEmpty(Value) = True Then
            m_RemoteMobileOrCloudUser_YN = Value
            NotifyPropertyChanged("RemoteMobileOrCloudUser_YN")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_RemoteMobileOrCloudUser_YN) = False AndAlso Not Value.Equals(m_RemoteMobileOrCloudUser_YN) = True Then
            m_RemoteMobileOrCloudUser_YN = Value
            NotifyPropertyChanged("RemoteMobileOrCloudUser_YN")
         End If

      End Set
   End Property

   Private m_OrgRemoteMobileOrCloudUser_YN As String
   Public ReadOnly Property OriginalRemoteMobileOrCloudUser_YN() As String
      Get
         Return m_OrgRemoteMobileOrCloudUser_YN
      End Get
   End Property

   Private m_OldRemoteMobileOrCloudUser_YN As String

   ''' <summary>
   ''' This is the last tracked field. A new one must also appear in the constructor, AcceptChanges,
   ''' BeginEdit, CancelEdit, both DTO routines and GetClone.
   ''' </summary>
   Private m_RequireLotTracking_YN As String
   Public Property RequireLotTracking_YN() As String
      Get
         Return m_RequireLotTracking_YN
      End Get
      Set(ByVal Value As String)
         If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_RequireLotTracking_YN) = True Then
            m_RequireLotTracking_YN = Value
            NotifyPropertyChanged("RequireLotTracking_YN")
         ElseIf String.IsNullOrEmpty(m_RequireLotTracking_YN) = False And String.IsNullOrEmpty(Value) = True Then
            m_RequireLotTracking_YN = Value
            NotifyPropertyChanged("RequireLotTracking_YN")
         ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_RequireLotTracking_YN) = False AndAlso Not Value.Equals(m_RequireLotTracking_YN) = True Then
            m_RequireLotTracking_YN = Value
            NotifyPropertyChanged("RequireLotTracking_YN")
         End If

      End Set
   End Property

   Private m_OrgRequireLotTracking_YN As String
   Public ReadOnly Property OriginalRequireLotTracking_YN() As String
      Get
         Return m_OrgRequireLotTracking_YN
      End Get
   End Property

   Private m_OldRequireLotTracking_YN As String

#End Region    '" Variables and Properties    "


   ''' <summary>
   ''' The key is UserId, which is Nothing for a record that has not been given one.
   ''' </summary>
   Public Overrides ReadOnly Property PkId As Object
      Get
         ' Boxing a Nullable(Of Decimal) with no value yields Nothing. PkId is therefore Nothing
         ' for a record without a UserId and a boxed Decimal otherwise.
         Return Me.UserId
      End Get
   End Property

#Region "   DTO Routines   "
   ''' <summary>
   ''' This holds the DTO last loaded or built. It is set before either child DTO routine is called.
   ''' </summary>
   Private m_Dto As PosCommon.dtoV_User
   ''' <summary>
   ''' Loads and accepts, so the loaded values become the Original baseline.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoV_User)
      ' This overload passes True, so the loaded state becomes the new baseline.
      LoadDataFromDto(dto, True)
   End Sub
   ''' <summary>
   ''' Values go through the setters, so the Nothing/"" rule and change notifications apply
   ''' during the load. With Accept False the previous baseline stays, and loaded values count as
   ''' changes against it.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoV_User, ByVal Accept As Boolean)
      ' This is paired with EndDataLoad, and the field writes below happen between the two. If dto
      ' is Nothing, reading dto.DtoGUID throws after StartDataLoad has run and before EndDataLoad.
      StartDataLoad()
      ' Kept as m_Dto until GetDto replaces it with a new instance.
      m_Dto = dto
      ' The incoming DtoGUID replaces any the record already held.
      Me.DtoGUID = dto.DtoGUID
      ' Deletion state travels with the DTO in both directions; GetDto sends it back.
      Me.IsDeleted = dto.IsDeleted
      ' A DTO with an empty UserId clears a stored one, because the setter's second branch accepts
      ' Nothing over a value.
      Me.UserId = dto.UserId
      ' Worked trace with Accept False: the baseline Name is "A" and the DTO brings "B". Name
      ' becomes "B" while OriginalName stays "A".
      Me.Name = dto.Name
      Me.POS_Security_GP = dto.POS_Security_GP
      Me.UserName = dto.UserName
      Me.Change_Dt = dto.Change_Dt
      Me.Creat_BY = dto.Creat_BY
      Me.Mod_BY = dto.Mod_BY
      Me.Creat_DT = dto.Creat_DT
      Me.Activ_YN = dto.Activ_YN
      Me.Email_TX = dto.Email_TX
      ' Loaded as stored. After acceptance it equals its Original value, so the encryption step
      ' in Validate leaves it untouched.
      Me.Email_Password_TX = dto.Email_Password_TX
      Me.Address_TX = dto.Address_TX
      Me.City_TX = dto.City_TX
      Me.State_TX = dto.State_TX
      Me.Zip_TX = dto.Zip_TX
      Me.Country_TX = dto.Country_TX
      Me.Hash_Tx = dto.Hash_Tx
      Me.Salt_Tx = dto.Salt_Tx
      Me.Fails_Nr = dto.Fails_Nr
      Me.ChangeLoginPw_YN = dto.ChangeLoginPw_YN
      ' UserNum is loaded straight from the DTO, and this method does not run the duplicate check.
      Me.UserNum = dto.UserNum
      Me.Ref_Password_CD = dto.Ref_Password_CD
      Me.AdminHash_Tx = dto.AdminHash_Tx
      Me.AdminSalt_Tx = dto.AdminSalt_Tx
      Me.AdminFails_Nr = dto.AdminFails_Nr
      Me.AdminRef_Password_CD = dto.AdminRef_Password_CD
      Me.AdminUserPwId = dto.AdminUserPwId
      Me.ChangeAdminPw_YN = dto.ChangeAdminPw_YN
      Me.Home_Phone = dto.Home_Phone
      Me.Home_Extension = dto.Home_Extension
      Me.Cell_Phone = dto.Cell_Phone
      Me.Cell_Extension = dto.Cell_Extension
      ' The DTO's Store_ID replaces any value LoadDefaults put in place, and an empty DTO value
      ' clears it.
      Me.Store_ID = dto.Store_ID
      Me.Locked_YN = dto.Locked_YN
      Me.Locked_DT = dto.Locked_DT
      Me.UserPwId = dto.UserPwId
      Me.Warehouse_ID = dto.Warehouse_ID
      Me.lblCustomDropdown1 = dto.lblCustomDropdown1
      Me.lblCustomDropdown2 = dto.lblCustomDropdown2
      Me.lblCustomDropdown3 = dto.lblCustomDropdown3
      Me.lblCustomDropdown4 = dto.lblCustomDropdown4
      Me.lblCustomDropdown5 = dto.lblCustomDropdown5
      Me.lblCustomDropdown6 = dto.lblCustomDropdown6
      Me.lblCustomDropdown7 = dto.lblCustomDropdown7
      Me.lblCustomDropdown8 = dto.lblCustomDropdown8
      Me.lblCustomText9 = dto.lblCustomText9
      Me.lblCustomText10 = dto.lblCustomText10
      Me.lblCustomDate11 = dto.lblCustomDate11
      Me.lblCustomText12 = dto.lblCustomText12
      Me.Card_No_TX = dto.Card_No_TX
      Me.Accounting_Link_ID = dto.Accounting_Link_ID
      Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
      Me.Store_Name_TX = dto.Store_Name_TX
      Me.Email_Username_TX = dto.Email_Username_TX
      Me.Server_Port_TX = dto.Server_Port_TX
      Me.Server_URL_TX = dto.Server_URL_TX
      Me.Use_SSL_YN = dto.Use_SSL_YN
      Me.Email_From_Display_TX = dto.Email_From_Display_TX
      Me.Email_From_Name_TX = dto.Email_From_Name_TX
      Me.Web_User_ID = dto.Web_User_ID
      Me.RemoteMobileOrCloudUser_YN = dto.RemoteMobileOrCloudUser_YN
      Me.RequireLotTracking_YN = dto.RequireLotTracking_YN
      ' The load bracket is closed before acceptance, so the baseline is taken from the fully
      ' loaded state.
      EndDataLoad()
      ' Acceptance comes after EndDataLoad and before the child DTOs are loaded.
      If Accept Then AcceptChanges()
      ' This runs whether Accept is True or False.
      LoadDataInChildDtos()
   End Sub

   ''' <summary>
   ''' Builds a new DTO on every call and keeps it in m_Dto.
   ''' </summary>
   Public Function GetDto() As dtoV_User
      ' The earlier DTO reference is replaced, so one returned by a previous call is no longer
      ' held here.
      Me.m_Dto = New dtoV_User()
      ' The DtoGUID that came in on load is sent back out, so a record loaded and then sent keeps
      ' the same identifier.
      m_Dto.DtoGUID = Me.DtoGUID
      ' IsDeleted is copied independently of the flags below, so a deleted record's DTO can also
      ' carry IsInserted or HasChanges.
      m_Dto.IsDeleted = Me.IsDeleted
      ' Inserted takes precedence. An inserted record's DTO carries IsInserted, and HasChanges
      ' is not set here.
      If Me.IsInserted = True Then
         ' An inserted record reports only IsInserted, even if it was edited after insertion.
         m_Dto.IsInserted = True
      ElseIf Me.HasChanges = True Then
         ' When the record is neither inserted nor changed, both flags keep the new DTO's
         ' defaults.
         m_Dto.HasChanges = True
      End If
      ' The getters add no conversion, so each DTO field receives the current value as it stands.
      m_Dto.UserId = Me.UserId
      m_Dto.Name = Me.Name
      m_Dto.POS_Security_GP = Me.POS_Security_GP
      m_Dto.UserName = Me.UserName
      m_Dto.Change_Dt = Me.Change_Dt
      m_Dto.Creat_BY = Me.Creat_BY
      m_Dto.Mod_BY = Me.Mod_BY
      m_Dto.Creat_DT = Me.Creat_DT
      m_Dto.Activ_YN = Me.Activ_YN
      m_Dto.Email_TX = Me.Email_TX
      ' Carries the stored form, which is the encrypted text once Validate has replaced it.
      m_Dto.Email_Password_TX = Me.Email_Password_TX
      m_Dto.Address_TX = Me.Address_TX
      m_Dto.City_TX = Me.City_TX
      m_Dto.State_TX = Me.State_TX
      m_Dto.Zip_TX = Me.Zip_TX
      m_Dto.Country_TX = Me.Country_TX
      m_Dto.Hash_Tx = Me.Hash_Tx
      m_Dto.Salt_Tx = Me.Salt_Tx
      m_Dto.Fails_Nr = Me.Fails_Nr
      m_Dto.ChangeLoginPw_YN = Me.ChangeLoginPw_YN
      m_Dto.UserNum = Me.UserNum
      m_Dto.Ref_Password_CD = Me.Ref_Password_CD
      m_Dto.AdminHash_Tx = Me.AdminHash_Tx
      m_Dto.AdminSalt_Tx = Me.AdminSalt_Tx
      m_Dto.AdminFails_Nr = Me.AdminFails_Nr
      m_Dto.AdminRef_Password_CD = Me.AdminRef_Password_CD
      m_Dto.AdminUserPwId = Me.AdminUserPwId
      m_Dto.ChangeAdminPw_YN = Me.ChangeAdminPw_YN
      m_Dto.Home_Phone = Me.Home_Phone
      m_Dto.Home_Extension = Me.Home_Extension
      m_Dto.Cell_Phone = Me.Cell_Phone
      m_Dto.Cell_Extension = Me.Cell_Extension
      ' Store_ID and Warehouse_ID are sent even when empty. The required-field rule is not applied
      ' here.
      m_Dto.Store_ID = Me.Store_ID
      m_Dto.Locked_YN = Me.Locked_YN
      m_Dto.Locked_DT = Me.Locked_DT
      m_Dto.UserPwId = Me.UserPwId
      m_Dto.Warehouse_ID = Me.Warehouse_ID
      m_Dto.lblCustomDropdown1 = Me.lblCustomDropdown1
      m_Dto.lblCustomDropdown2 = Me.lblCustomDropdown2
      m_Dto.lblCustomDropdown3 = Me.lblCustomDropdown3
      m_Dto.lblCustomDropdown4 = Me.lblCustomDropdown4
      m_Dto.lblCustomDropdown5 = Me.lblCustomDropdown5
      m_Dto.lblCustomDropdown6 = Me.lblCustomDropdown6
      m_Dto.lblCustomDropdown7 = Me.lblCustomDropdown7
      m_Dto.lblCustomDropdown8 = Me.lblCustomDropdown8
      m_Dto.lblCustomText9 = Me.lblCustomText9
      m_Dto.lblCustomText10 = Me.lblCustomText10
      m_Dto.lblCustomDate11 = Me.lblCustomDate11
      m_Dto.lblCustomText12 = Me.lblCustomText12
      m_Dto.Card_No_TX = Me.Card_No_TX
      m_Dto.Accounting_Link_ID = Me.Accounting_Link_ID
      m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
      m_Dto.Store_Name_TX = Me.Store_Name_TX
      m_Dto.Email_Username_TX = Me.Email_Username_TX
      m_Dto.Server_Port_TX = Me.Server_Port_TX
      m_Dto.Server_URL_TX = Me.Server_URL_TX
      m_Dto.Use_SSL_YN = Me.Use_SSL_YN
      m_Dto.Email_From_Display_TX = Me.Email_From_Display_TX
      m_Dto.Email_From_Name_TX = Me.Email_From_Name_TX
      m_Dto.Web_User_ID = Me.Web_User_ID
      m_Dto.RemoteMobileOrCloudUser_YN = Me.RemoteMobileOrCloudUser_YN
      ' This is the last field copied. A new field must also be copied here to reach the DTO.
      m_Dto.RequireLotTracking_YN = Me.RequireLotTracking_YN
      ' Runs after every field is copied and m_Dto points at the new DTO.
      GetChildDtos()
      ' The method returns the instance now held in m_Dto, after GetChildDtos has run with it in
      ' place.
      Return m_Dto
   End Function


   ''' <summary>
   ''' Copies the record into a fresh object through the setters. The copy gets a new DtoGUID but
   ''' the same UserId, so both share the same PkId. IsDeleted, the Original values, ParentList,
   ''' Selected and EventTotalCount are not copied.
   ''' </summary>
   Public Function GetClone() As V_User
      ' New V_User() runs LoadNew before the initializer assigns values. A source value only
      ' fails to replace what LoadNew set when one side is Nothing and the other is "".
      Return New V_User() With {
          .DtoGUID = System.Guid.NewGuid(),
          .UserId = Me.UserId,
          .Name = Me.Name,
          .POS_Security_GP = Me.POS_Security_GP,
          .UserName = Me.UserName,
          .Change_Dt = Me.Change_Dt,
          .Creat_BY = Me.Creat_BY,
          .Mod_BY = Me.Mod_BY,
          .Creat_DT = Me.Creat_DT,
          .Activ_YN = Me.Activ_YN,
          .Email_TX = Me.Email_TX,
          .Email_Password_TX = Me.Email_Password_TX,
          .Address_TX = Me.Address_TX,
          .City_TX = Me.City_TX,
          .State_TX = Me.State_TX,
          .Zip_TX = Me.Zip_TX,
          .Country_TX = Me.Country_TX,
          .Hash_Tx = Me.Hash_Tx,
          .Salt_Tx = Me.Salt_Tx,
          .Fails_Nr = Me.Fails_Nr,
          .ChangeLoginPw_YN = Me.ChangeLoginPw_YN,
          .UserNum = Me.UserNum,
          .Ref_Password_CD = Me.Ref_Password_CD,
          .AdminHash_Tx = Me.AdminHash_Tx,
          .AdminSalt_Tx = Me.AdminSalt_Tx,
          .AdminFails_Nr = Me.AdminFails_Nr,
          .AdminRef_Password_CD = Me.AdminRef_Password_CD,
          .AdminUserPwId = Me.AdminUserPwId,
          .ChangeAdminPw_YN = Me.ChangeAdminPw_YN,
          .Home_Phone = Me.Home_Phone,
          .Home_Extension = Me.Home_Extension,
          .Cell_Phone = Me.Cell_Phone,
          .Cell_Extension = Me.Cell_Extension,
          .Store_ID = Me.Store_ID,
          .Locked_YN = Me.Locked_YN,
          .Locked_DT = Me.Locked_DT,
          .UserPwId = Me.UserPwId,
          .Warehouse_ID = Me.Warehouse_ID,
          .lblCustomDropdown1 = Me.lblCustomDropdown1,
          .lblCustomDropdown2 = Me.lblCustomDropdown2,
          .lblCustomDropdown3 = Me.lblCustomDropdown3,
          .lblCustomDropdown4 = Me.lblCustomDropdown4,
          .lblCustomDropdown5 = Me.lblCustomDropdown5,
          .lblCustomDropdown6 = Me.lblCustomDropdown6,
          .lblCustomDropdown7 = Me.lblCustomDropdown7,
          .lblCustomDropdown8 = Me.lblCustomDropdown8,
          .lblCustomText9 = Me.lblCustomText9,
          .lblCustomText10 = Me.lblCustomText10,
          .lblCustomDate11 = Me.lblCustomDate11,
          .lblCustomText12 = Me.lblCustomText12,
          .Card_No_TX = Me.Card_No_TX,
          .Accounting_Link_ID = Me.Accounting_Link_ID,
          .Warehouse_Name_TX = Me.Warehouse_Name_TX,
          .Store_Name_TX = Me.Store_Name_TX,
          .Email_Username_TX = Me.Email_Username_TX,
          .Server_Port_TX = Me.Server_Port_TX,
          .Server_URL_TX = Me.Server_URL_TX,
          .Use_SSL_YN = Me.Use_SSL_YN,
          .Email_From_Display_TX = Me.Email_From_Display_TX,
          .Email_From_Name_TX = Me.Email_From_Name_TX,
          .Web_User_ID = Me.Web_User_ID,
          .RemoteMobileOrCloudUser_YN = Me.RemoteMobileOrCloudUser_YN,
          .RequireLotTracking_YN = Me.RequireLotTracking_YN
      }
   End Function


#End Region    '" DTO Routines   "

End Class
