Imports GalriVik
Imports PosCommon
Imports System.ComponentModel
''' <summary>
''' This is a user business object that keeps three copies of each field. The current values are
''' exposed by the properties. The Old snapshot is used by BeginEdit and CancelEdit. The Org
''' baseline is set by AcceptChanges and read through the Original properties. These lists run in
''' parallel: a new field needs its field, an Old and an Org field, both constructors,
''' AcceptChanges, BeginEdit, CancelEdit, a property and an Original property, LoadDataFromDto,
''' GetDto and GetClone. Leaving one out makes rollback, change baselines or transfer silently skip
''' that field.
''' </summary>
Public Class User
Inherits BaseBizDataObject
#Region "UserPws Child Collection"


''' <summary>
''' Only the constructors create this collection, each with Me as its owner, and LoadNew registers
''' it as a child. GetChildDtos and LoadDataInChildDtos both reach it through the UserPws property.
''' After the property is given another collection, those two methods work on the new one, while
''' ChildCollections still holds the first.
''' </summary>
Private m_UserPws As UserPasswordCollection
''' <summary>
''' LoadNew has no guard of its own, so every call passes m_UserPws to ChildCollections.Add again.
''' The two constructors are the only callers shown, and each calls it once, straight after creating
''' the collection.
''' </summary>
Public Overrides Sub LoadNew()
    ' This adds the instance held in m_UserPws at the time of the call. Both constructors call
    ' it.
    ChildCollections.Add(m_UserPws)
End Sub

''' <summary>
''' This builds a delta, not the full password list. Only rows that are changed or inserted go in,
''' followed by the collection's deleted items, and unchanged rows are left out. m_Dto must already
''' exist; GetDto creates it just before calling here. When nothing qualifies, the array is empty
''' rather than Nothing.
''' </summary>
Public Overrides Sub GetChildDtos()
    ' The list starts empty on each call, so no password delta carries over from an earlier
    ' GetDto. The result depends only on the flags the rows have at the moment of the call.
    Dim PwDtos As New List(Of dtoUserPassword)
    ' The Where clause yields each row once, so a row that is both changed and inserted is still
    ' sent only once. Live rows come before deleted ones in the array.
    PwDtos.AddRange((From d In UserPws Where d.HasChanges Or d.IsInserted).Select(Function(d) d.GetDto))
    ' Deleted rows are added with no flag filter, so every entry in DeletedItems is sent, whatever
    ' its HasChanges or IsInserted state. Worked case: with two edited rows and one deleted row,
    ' the array has three entries, the two edited rows first and then the deleted one.
    PwDtos.AddRange(UserPws.DeletedItems.Select(Function(d) d.GetDto))

    ' This replaces any password array already on m_Dto, including one left there by an earlier
    ' LoadDataFromDto.
    m_Dto.UserPws = PwDtos.ToArray
End Sub

''' <summary>
''' In the code here, only LoadDataFromDto calls this. It runs after the user fields are set and,
''' when Accept is True, after AcceptChanges, so the Original values are already fixed before any
''' password row is merged. How each password row is matched is left to
''' UserPasswordCollection.MergeDtos.
''' </summary>
Public Overrides Sub LoadDataInChildDtos()

    ' A dto with no password array leaves the current passwords untouched. An empty array is still
    ' passed to MergeDtos. m_Dto must be set first, and LoadDataFromDto sets it before calling
    ' here.
    If m_Dto.UserPws IsNot Nothing Then UserPws.MergeDtos(m_Dto.UserPws)
End Sub

''' <summary>
''' Reading returns whatever m_UserPws holds now. Writing Nothing is accepted, but the next
''' GetChildDtos or LoadDataInChildDtos then throws, because both use UserPws without a check. For
''' LoadDataInChildDtos this happens only when the dto carries a password array.
''' </summary>
Public Property UserPws() As UserPasswordCollection
    Get
        ' The getter creates nothing lazily. Both constructors fill the field, so it is Nothing
        ' only after the setter has been given Nothing.
        Return m_UserPws
    End Get
    Set(ByVal value As UserPasswordCollection)
        ' Assigning a new collection does not touch ChildCollections, which still holds the
        ' instance LoadNew added.
        m_UserPws = value
    End Set
End Property
#End Region
#Region "Base"
''' <summary>
''' This creates an empty user whose password collection is registered as a child collection.
''' </summary>
Sub New()
    ' The base constructor runs before the collection is created, so m_UserPws is still Nothing
    ' for the whole of the base construction.
    MyBase.New()
    ' The collection must exist before LoadNew runs. LoadNew adds whatever m_UserPws holds at that
    ' moment to ChildCollections, so swapping these two lines would add Nothing.
    m_UserPws = New UserPasswordCollection(Me)
    ' After this call the user has no field values and no Original baseline. Every string is
    ' Nothing and every Nullable is empty, so PkId is Nothing until UserId is set.
    LoadNew()
End Sub
''' <summary>
''' This builds a user from stored values without raising change events or setting an Original
''' baseline.
''' </summary>
Sub New( _
    ByVal nUserId As Nullable(Of Decimal), _
    ByVal nName As String, _
    ByVal nPOS_Security_GP As Nullable(Of Decimal), _
    ByVal nUserName As String, _
    ByVal nEmail_TX As String, _
    ByVal nUserNum As String, _
    ByVal nStore_ID As Nullable(Of Decimal), _
    ByVal nLocked_YN As String, _
    ByVal nLocked_DT As Nullable(Of Date), _
    ByVal nChange_Dt As Nullable(Of Date), _
    ByVal nCreat_DT As Nullable(Of Date), _
    ByVal nCreat_BY As String, _
    ByVal nMod_BY As String, _
    ByVal nActiv_YN As String, _
    ByVal nWarehouse_ID As Nullable(Of Decimal), _
    ByVal nBill_Breakdown_ID As Nullable(Of Decimal), _
    ByVal nUse_Default_Starting_Cash_YN As String, _
    ByVal nStoreLiveCloud_User_ID As Nullable(Of Decimal), _
    ByVal nlblCustomDropdown1 As String, _
    ByVal nlblCustomDropdown2 As String, _
    ByVal nlblCustomDropdown3 As String, _
    ByVal nlblCustomDropdown4 As String, _
    ByVal nlblCustomDropdown5 As String, _
    ByVal nlblCustomDropdown6 As String, _
    ByVal nlblCustomDropdown7 As String, _
    ByVal nlblCustomDropdown8 As String, _
    ByVal nlblCustomText9 As String, _
    ByVal nlblCustomText10 As String, _
    ByVal nlblCustomDate11 As Nullable(Of Date), _
    ByVal nlblCustomText12 As String, _
    ByVal nCard_No_TX As String, _
    ByVal nAccounting_Link_ID As String, _
    ByVal nLast_Sync_DT As Nullable(Of Date), _
    ByVal nStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date), _
    ByVal nEmail_Username_TX As String, _
    ByVal nServer_Port_TX As String, _
    ByVal nServer_URL_TX As String, _
    ByVal nUse_SSL_YN As String, _
    ByVal nEmail_Password_TX As String, _
    ByVal nWeb_User_ID As Nullable(Of Decimal), _
    ByVal nEmail_From_Display_TX As String, _
    ByVal nEmail_From_Name_TX As String, _
    ByVal nRemoteMobileOrCloudUser_YN As String, _
    ByVal nChangePasswordOnLogin_YN As String, _
    ByVal nRequireLotTracking_YN As String, _
    ByVal nLot_DT As Nullable(Of Date), _
    ByVal nDaily_Lot_NR As Nullable(Of Decimal))
    ' The order matches the parameterless constructor: first the base, then the collection, then
    ' LoadNew, and only after that the field values.
    MyBase.New()
    ' This constructor stores each argument straight into its field, bypassing the setter rules.
    ' No PropertyChanged is raised, and "" stays "" rather than being folded into Nothing. LoadNew
    ' is called, so this collection is added to ChildCollections. The Original values stay
    ' Nothing until AcceptChanges runs.
    m_UserPws = new UserPasswordCollection(Me)
    ' LoadNew runs before any field is assigned. It touches only m_UserPws, so the order of the
    ' field assignments below does not matter to it.
    LoadNew()
    ' PkId returns this key as soon as it is stored. The parameters map one to one, in declaration
    ' order, onto the fields below, so a new field needs a parameter at the matching position and
    ' an assignment here.
    m_UserId = nUserId
    m_Name = nName
    m_POS_Security_GP = nPOS_Security_GP
    m_UserName = nUserName
    m_Email_TX = nEmail_TX
    m_UserNum = nUserNum
    m_Store_ID = nStore_ID
    ' Strings are stored exactly as passed, and GetDto later sends them as stored. Worked
    ' contrast: a Locked_YN of "" passed here reaches the dto as "", while a GetClone of this
    ' object turns it into Nothing.
    m_Locked_YN = nLocked_YN
    m_Locked_DT = nLocked_DT
    m_Change_Dt = nChange_Dt
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Warehouse_ID = nWarehouse_ID
    m_Bill_Breakdown_ID = nBill_Breakdown_ID
    m_Use_Default_Starting_Cash_YN = nUse_Default_Starting_Cash_YN
    m_StoreLiveCloud_User_ID = nStoreLiveCloud_User_ID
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
    m_Last_Sync_DT = nLast_Sync_DT
    m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
    m_Email_Username_TX = nEmail_Username_TX
    m_Server_Port_TX = nServer_Port_TX
    m_Server_URL_TX = nServer_URL_TX
    m_Use_SSL_YN = nUse_SSL_YN
    m_Email_Password_TX = nEmail_Password_TX
    m_Web_User_ID = nWeb_User_ID
    m_Email_From_Display_TX = nEmail_From_Display_TX
    m_Email_From_Name_TX = nEmail_From_Name_TX
    m_RemoteMobileOrCloudUser_YN = nRemoteMobileOrCloudUser_YN
    m_ChangePasswordOnLogin_YN = nChangePasswordOnLogin_YN
    m_RequireLotTracking_YN = nRequireLotTracking_YN
    m_Lot_DT = nLot_DT
    ' m_Editing is not touched here, so a BeginEdit after construction snapshots exactly these
    ' stored values.
    m_Daily_Lot_NR = nDaily_Lot_NR
End Sub


''' <summary>
''' This is Friend, so code in this assembly can assign it without going through the property.
''' CancelEdit uses it to remove an unsaved new user from its list; while it is Nothing, that
''' removal is skipped.
''' </summary>
Friend m_ParentList As UserCollection

''' <summary>
''' Assigning this property only records the list; it does not add the user to it. CancelEdit is the
''' only member shown that reads the link, and it uses it to remove a new user.
''' </summary>
Public Property ParentList() As UserCollection
    Get
        Return m_ParentList
    End Get
    Set(ByVal value As UserCollection)
        ' The setter accepts Nothing and raises no PropertyChanged. After Nothing is set,
        ' CancelEdit on a new user skips the removal and leaves it in whatever list holds it.
        m_ParentList = value
    End Set
End Property


''' <summary>
''' This copies the current values into the Org baseline returned by the Original properties, and
''' only then calls the base. The method itself copies no password data.
''' </summary>
Public Overrides Sub AcceptChanges()


    ' Strings are immutable, so copying the references is enough for a baseline: later setter
    ' calls replace m_Name and the rest rather than changing the string an Org field points to.
    ' Nullable fields are copied as values.
    m_OrgUserId = m_UserId
    m_OrgName = m_Name
    m_OrgPOS_Security_GP = m_POS_Security_GP
    m_OrgUserName = m_UserName
    m_OrgEmail_TX = m_Email_TX
    m_OrgUserNum = m_UserNum
    m_OrgStore_ID = m_Store_ID
    m_OrgLocked_YN = m_Locked_YN
    m_OrgLocked_DT = m_Locked_DT
    m_OrgChange_Dt = m_Change_Dt
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgWarehouse_ID = m_Warehouse_ID
    m_OrgBill_Breakdown_ID = m_Bill_Breakdown_ID
    m_OrgUse_Default_Starting_Cash_YN = m_Use_Default_Starting_Cash_YN
    m_OrgStoreLiveCloud_User_ID = m_StoreLiveCloud_User_ID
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
    m_OrgLast_Sync_DT = m_Last_Sync_DT
    m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
    m_OrgEmail_Username_TX = m_Email_Username_TX
    m_OrgServer_Port_TX = m_Server_Port_TX
    m_OrgServer_URL_TX = m_Server_URL_TX
    m_OrgUse_SSL_YN = m_Use_SSL_YN
    m_OrgEmail_Password_TX = m_Email_Password_TX
    m_OrgWeb_User_ID = m_Web_User_ID
    m_OrgEmail_From_Display_TX = m_Email_From_Display_TX
    m_OrgEmail_From_Name_TX = m_Email_From_Name_TX
    m_OrgRemoteMobileOrCloudUser_YN = m_RemoteMobileOrCloudUser_YN
    m_OrgChangePasswordOnLogin_YN = m_ChangePasswordOnLogin_YN
    m_OrgRequireLotTracking_YN = m_RequireLotTracking_YN
    m_OrgLot_DT = m_Lot_DT
    ' This is the last field copy. Any field left out of this block keeps a stale Original value
    ' after every accept.
    m_OrgDaily_Lot_NR = m_Daily_Lot_NR
    ' The base call comes after the Org baseline copy, so the baseline is already in place when
    ' the base runs.
    MyBase.AcceptChanges()
End Sub


''' <summary>
''' This edit snapshot is separate from the Org baseline. BeginEdit fills it, CancelEdit restores
''' from it, and AcceptChanges leaves it alone.
''' </summary>
Private m_OldUserId As Nullable(Of Decimal)
''' <summary>
''' These fields start as Nothing or empty. CancelEdit reads them only while m_Editing is True, and
''' in this class that flag is set only after BeginEdit has filled them.
''' </summary>
Private m_OldName As String
Private m_OldPOS_Security_GP As Nullable(Of Decimal)
Private m_OldUserName As String
Private m_OldEmail_TX As String
Private m_OldUserNum As String
Private m_OldStore_ID As Nullable(Of Decimal)
Private m_OldLocked_YN As String
Private m_OldLocked_DT As Nullable(Of Date)
Private m_OldChange_Dt As Nullable(Of Date)
Private m_OldCreat_DT As Nullable(Of Date)
Private m_OldCreat_BY As String
Private m_OldMod_BY As String
Private m_OldActiv_YN As String
Private m_OldWarehouse_ID As Nullable(Of Decimal)
Private m_OldBill_Breakdown_ID As Nullable(Of Decimal)
Private m_OldUse_Default_Starting_Cash_YN As String
Private m_OldStoreLiveCloud_User_ID As Nullable(Of Decimal)
Private m_OldlblCustomDropdown1 As String
Private m_OldlblCustomDropdown2 As String
Private m_OldlblCustomDropdown3 As String
Private m_OldlblCustomDropdown4 As String
Private m_OldlblCustomDropdown5 As String
Private m_OldlblCustomDropdown6 As String
Private m_OldlblCustomDropdown7 As String
Private m_OldlblCustomDropdown8 As String
Private m_OldlblCustomText9 As String
Private m_OldlblCustomText10 As String
Private m_OldlblCustomDate11 As Nullable(Of Date)
Private m_OldlblCustomText12 As String
Private m_OldCard_No_TX As String
Private m_OldAccounting_Link_ID As String
Private m_OldLast_Sync_DT As Nullable(Of Date)
Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
Private m_OldEmail_Username_TX As String
Private m_OldServer_Port_TX As String
Private m_OldServer_URL_TX As String
Private m_OldUse_SSL_YN As String
Private m_OldEmail_Password_TX As String
Private m_OldWeb_User_ID As Nullable(Of Decimal)
Private m_OldEmail_From_Display_TX As String
Private m_OldEmail_From_Name_TX As String
Private m_OldRemoteMobileOrCloudUser_YN As String
Private m_OldChangePasswordOnLogin_YN As String
Private m_OldRequireLotTracking_YN As String
Private m_OldLot_DT As Nullable(Of Date)
''' <summary>
''' The Old list declares the same fields in the same order as the main and Org fields. BeginEdit
''' and CancelEdit follow that order, so comparing the blocks side by side shows a missing field
''' quickly.
''' </summary>
Private m_OldDaily_Lot_NR As Nullable(Of Decimal)

''' <summary>
''' This saves the current values so that CancelEdit can restore them.
''' </summary>
Public Overrides Sub BeginEdit()
    ' Only the first BeginEdit takes the snapshot; further calls keep it. CancelEdit therefore
    ' rolls back to the state at the first BeginEdit, not the most recent one.
    If m_Editing = False Then
        ' Each line copies the value or string reference straight from the field, not through a
        ' property, so taking the snapshot raises no event.
        m_OldUserId = m_UserId
        m_OldName = m_Name
        m_OldPOS_Security_GP = m_POS_Security_GP
        m_OldUserName = m_UserName
        m_OldEmail_TX = m_Email_TX
        m_OldUserNum = m_UserNum
        m_OldStore_ID = m_Store_ID
        m_OldLocked_YN = m_Locked_YN
        m_OldLocked_DT = m_Locked_DT
        m_OldChange_Dt = m_Change_Dt
        m_OldCreat_DT = m_Creat_DT
        m_OldCreat_BY = m_Creat_BY
        m_OldMod_BY = m_Mod_BY
        m_OldActiv_YN = m_Activ_YN
        m_OldWarehouse_ID = m_Warehouse_ID
        m_OldBill_Breakdown_ID = m_Bill_Breakdown_ID
        m_OldUse_Default_Starting_Cash_YN = m_Use_Default_Starting_Cash_YN
        m_OldStoreLiveCloud_User_ID = m_StoreLiveCloud_User_ID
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
        m_OldLast_Sync_DT = m_Last_Sync_DT
        m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        m_OldEmail_Username_TX = m_Email_Username_TX
        m_OldServer_Port_TX = m_Server_Port_TX
        m_OldServer_URL_TX = m_Server_URL_TX
        m_OldUse_SSL_YN = m_Use_SSL_YN
        m_OldEmail_Password_TX = m_Email_Password_TX
        m_OldWeb_User_ID = m_Web_User_ID
        m_OldEmail_From_Display_TX = m_Email_From_Display_TX
        m_OldEmail_From_Name_TX = m_Email_From_Name_TX
        m_OldRemoteMobileOrCloudUser_YN = m_RemoteMobileOrCloudUser_YN
        m_OldChangePasswordOnLogin_YN = m_ChangePasswordOnLogin_YN
        m_OldRequireLotTracking_YN = m_RequireLotTracking_YN
        m_OldLot_DT = m_Lot_DT
        m_OldDaily_Lot_NR = m_Daily_Lot_NR
    End If

    ' This is set after the snapshot is taken, so a second BeginEdit sees True and keeps the
    ' original snapshot.
    m_Editing = True

End Sub

''' <summary>
''' This restores the snapshot taken by BeginEdit. The fields are written directly rather than
''' through the setters, so listeners get no PropertyChanged for any rolled-back value.
''' </summary>
Public Overrides Sub CancelEdit()

    ' Worked sequence: BeginEdit while Name is "Ann", set Name to "Bob", then CancelEdit. Name is
    ' "Ann" again, but the last PropertyChanged listeners saw was for "Bob", and no event reports
    ' the return to "Ann".
    If m_Editing = True Then
        ' The rollback is exact. Each field gets back the very value or reference taken at
        ' BeginEdit, including the difference between "" and Nothing, because no setter sits in
        ' between.
        m_UserId = m_OldUserId
        m_Name = m_OldName
        m_POS_Security_GP = m_OldPOS_Security_GP
        m_UserName = m_OldUserName
        m_Email_TX = m_OldEmail_TX
        m_UserNum = m_OldUserNum
        m_Store_ID = m_OldStore_ID
        m_Locked_YN = m_OldLocked_YN
        m_Locked_DT = m_OldLocked_DT
        m_Change_Dt = m_OldChange_Dt
        m_Creat_DT = m_OldCreat_DT
        m_Creat_BY = m_OldCreat_BY
        m_Mod_BY = m_OldMod_BY
        m_Activ_YN = m_OldActiv_YN
        m_Warehouse_ID = m_OldWarehouse_ID
        m_Bill_Breakdown_ID = m_OldBill_Breakdown_ID
        m_Use_Default_Starting_Cash_YN = m_OldUse_Default_Starting_Cash_YN
        m_StoreLiveCloud_User_ID = m_OldStoreLiveCloud_User_ID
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
        m_Last_Sync_DT = m_OldLast_Sync_DT
        m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
        m_Email_Username_TX = m_OldEmail_Username_TX
        m_Server_Port_TX = m_OldServer_Port_TX
        m_Server_URL_TX = m_OldServer_URL_TX
        m_Use_SSL_YN = m_OldUse_SSL_YN
        m_Email_Password_TX = m_OldEmail_Password_TX
        m_Web_User_ID = m_OldWeb_User_ID
        m_Email_From_Display_TX = m_OldEmail_From_Display_TX
        m_Email_From_Name_TX = m_OldEmail_From_Name_TX
        m_RemoteMobileOrCloudUser_YN = m_OldRemoteMobileOrCloudUser_YN
        m_ChangePasswordOnLogin_YN = m_OldChangePasswordOnLogin_YN
        m_RequireLotTracking_YN = m_OldRequireLotTracking_YN
        m_Lot_DT = m_OldLot_DT
        m_Daily_Lot_NR = m_OldDaily_Lot_NR
    End If

    ' This check sits outside the m_Editing test. A new object with a parent list is therefore
    ' removed on any CancelEdit, even one with no BeginEdit before it.
    If m_NewObject = True And m_ParentList IsNot Nothing Then
        ' The removal happens after the fields are restored, so the list removes the user in its
        ' rolled-back state. m_ParentList is not cleared, so a second CancelEdit on the same new
        ' user calls Remove again.
        m_ParentList.Remove(Me)
    End If

    ' The flag is cleared even when no edit was open, so the next BeginEdit always takes a fresh
    ' snapshot.
    m_Editing = False

End Sub

#End Region
''' <summary>
''' This identifies the dto exchanged with this object. LoadDataFromDto and GetDto copy it both
''' ways, and GetClone gives each clone a fresh one.
''' </summary>
Dim m_DtoGUID As Guid
''' <summary>
''' This holds the last dto loaded or built. GetChildDtos writes its UserPws, and
''' LoadDataInChildDtos reads them.
''' </summary>
Dim m_Dto As dtoUser
''' <summary>
''' This field is empty until a constructor, the setter or a dto load fills it. PkId and GetDto both
''' read it through UserId, and GetClone copies it, so a clone carries the same key.
''' </summary>
Private m_UserId As Nullable(Of Decimal)
Private m_Name As String
Private m_POS_Security_GP As Nullable(Of Decimal)
Private m_UserName As String
Private m_Email_TX As String
Private m_UserNum As String
Private m_Store_ID As Nullable(Of Decimal)
Private m_Locked_YN As String
Private m_Locked_DT As Nullable(Of Date)
Private m_Change_Dt As Nullable(Of Date)
Private m_Creat_DT As Nullable(Of Date)
Private m_Creat_BY As String
Private m_Mod_BY As String
Private m_Activ_YN As String
Private m_Warehouse_ID As Nullable(Of Decimal)
Private m_Bill_Breakdown_ID As Nullable(Of Decimal)
Private m_Use_Default_Starting_Cash_YN As String
Private m_StoreLiveCloud_User_ID As Nullable(Of Decimal)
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
''' <summary>
''' This is the only Date among the custom label fields; the others are strings.
''' </summary>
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
Private m_Web_User_ID As Nullable(Of Decimal)
Private m_Email_From_Display_TX As String
Private m_Email_From_Name_TX As String
Private m_RemoteMobileOrCloudUser_YN As String
Private m_ChangePasswordOnLogin_YN As String
Private m_RequireLotTracking_YN As String
Private m_Lot_DT As Nullable(Of Date)
Private m_Daily_Lot_NR As Nullable(Of Decimal)

''' <summary>
''' Unlike the data properties, this setter always stores the value and raises no PropertyChanged.
''' </summary>
Public Property DtoGUID() As Guid
    Get
        Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
        ' The setter makes no comparison with the current value, so assigning the same Guid again
        ' does nothing visible. LoadDataFromDto and GetClone both rely on this setter to set the
        ' key used to match dtos.
        m_DtoGUID = value
    End Set
End Property
''' <summary>
''' PkId reads this property, so clearing UserId through the setter also makes PkId Nothing.
''' </summary>
Public Property UserId() As Nullable(Of Decimal)
    Get
        ' The getter returns the same Nullable either way; an empty field comes back as Nothing.
        If m_UserId.HasValue = False Then
            Return Nothing
        Else
            Return m_UserId.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        ' There are three branches, one for each real change: empty to set, set to empty, or two
        ' different values. Anything else is dropped without an event, including setting an empty
        ' field to empty or setting a value equal to the current one.
        If value.HasValue = True And m_UserId.HasValue = False Then
            ' First branch: the field is empty and the value is present. Worked case: with the
            ' field empty, setting 7 stores 7 and raises UserId.
            m_UserId = value
            NotifyPropertyChanged("UserId")
        ElseIf m_UserId.HasValue = True And value.HasValue = False Then
            ' Second branch, which clears the field. Worked case: with the field at 7, setting
            ' Nothing empties it and raises UserId.
            m_UserId = value
            NotifyPropertyChanged("UserId")
        ElseIf value.HasValue = True AndAlso m_UserId.HasValue = True AndAlso value.Equals(m_UserId) = False Then
            ' The third branch uses Decimal equality, which ignores trailing zeros. With the field
            ' at 7.0, setting 7.00 counts as equal, so nothing is stored and the field keeps 7.0.
            ' With the field at 7, setting 8 stores 8.
            m_UserId = value
            NotifyPropertyChanged("UserId")
        End If
    End Set
End Property
Public Property Name() As String
    Get
        Return m_Name
    End Get
    Set(ByVal value As String)
        ' Nothing and "" count as the same value in this setter. Assigning "" over Nothing, or
        ' Nothing over "", changes neither the field nor raises PropertyChanged, so the field
        ' keeps whichever empty form it already had. Worked sequence starting from Nothing: set ""
        ' stays Nothing with no event; set "A" stores "A" and raises the event; set "" stores ""
        ' and raises the event; set Nothing leaves "" with no event. Two non-empty values are
        ' compared ordinally and case-sensitively, so "Ann" to "ANN" counts as a change. Every
        ' string property below follows this same rule.
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name) = True Then
            m_Name = value
            NotifyPropertyChanged("Name")
        ElseIf String.IsNullOrEmpty(m_Name) = False And String.IsNullOrEmpty(value) = True Then
            m_Name = value
            NotifyPropertyChanged("Name")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name) = False AndAlso value.Equals(m_Name) = False Then
            ' The value is stored as given, with no trimming, so "Ann " and "Ann" are different
            ' values and a change between them takes this branch.
            m_Name = value
            NotifyPropertyChanged("Name")
        End If
    End Set
End Property
''' <summary>
''' This follows the same three-branch rule as UserId. The name passed to NotifyPropertyChanged is a
''' literal repeated in each branch, so renaming the property means changing all three strings, or
''' listeners keep hearing the old name.
''' </summary>
Public Property POS_Security_GP() As Nullable(Of Decimal)
    Get
        If m_POS_Security_GP.HasValue = False Then
            Return Nothing
        Else
            Return m_POS_Security_GP.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        If value.HasValue = True And m_POS_Security_GP.HasValue = False Then
            m_POS_Security_GP = value
            NotifyPropertyChanged("POS_Security_GP")
        ElseIf m_POS_Security_GP.HasValue = True And value.HasValue = False Then
            m_POS_Security_GP = value
            NotifyPropertyChanged("POS_Security_GP")
        ElseIf value.HasValue = True AndAlso m_POS_Security_GP.HasValue = True AndAlso value.Equals(m_POS_Security_GP) = False Then
            m_POS_Security_GP = value
            NotifyPropertyChanged("POS_Security_GP")
        End If
    End Set
End Property
''' <summary>
''' Whitespace does not count as empty here, because String.IsNullOrEmpty treats " " as non-empty.
''' Setting " " on an empty field therefore stores it and raises UserName.
''' </summary>
Public Property UserName() As String
    Get
        Return m_UserName
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_UserName) = True Then
            m_UserName = value
            NotifyPropertyChanged("UserName")
        ElseIf String.IsNullOrEmpty(m_UserName) = False And String.IsNullOrEmpty(value) = True Then
            m_UserName = value
            NotifyPropertyChanged("UserName")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_UserName) = False AndAlso value.Equals(m_UserName) = False Then
            m_UserName = value
            NotifyPropertyChanged("UserName")
        End If
    End Set
End Property
''' <summary>
''' The setter checks nothing about format, so any non-empty string is stored. A change in letter
''' case alone also counts as a change, since the comparison is ordinal.
''' </summary>
Public Property Email_TX() As String
    Get
        Return m_Email_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Email_TX) = True Then
            m_Email_TX = value
            NotifyPropertyChanged("Email_TX")
        ElseIf String.IsNullOrEmpty(m_Email_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Email_TX = value
            NotifyPropertyChanged("Email_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Email_TX) = False AndAlso value.Equals(m_Email_TX) = False Then
            m_Email_TX = value
            NotifyPropertyChanged("Email_TX")
        End If
    End Set
End Property
''' <summary>
''' The value is held as a string, so "007" and "7" are different values and a change between them
''' is stored and raised. No numeric comparison is made.
''' </summary>
Public Property UserNum() As String
    Get
        Return m_UserNum
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_UserNum) = True Then
            m_UserNum = value
            NotifyPropertyChanged("UserNum")
        ElseIf String.IsNullOrEmpty(m_UserNum) = False And String.IsNullOrEmpty(value) = True Then
            m_UserNum = value
            NotifyPropertyChanged("UserNum")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_UserNum) = False AndAlso value.Equals(m_UserNum) = False Then
            m_UserNum = value
            NotifyPropertyChanged("UserNum")
        End If
    End Set
End Property
''' <summary>
''' Decimal equality also makes 0 and 0.00 equal, so changing the store id from 0 to 0.00 raises
''' nothing. Going from empty to 0, by contrast, is a real change handled by the first branch.
''' </summary>
Public Property Store_ID() As Nullable(Of Decimal)
    Get
        If m_Store_ID.HasValue = False Then
            Return Nothing
        Else
            Return m_Store_ID.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        If value.HasValue = True And m_Store_ID.HasValue = False Then
            m_Store_ID = value
            NotifyPropertyChanged("Store_ID")
        ElseIf m_Store_ID.HasValue = True And value.HasValue = False Then
            m_Store_ID = value
            NotifyPropertyChanged("Store_ID")
        ElseIf value.HasValue = True AndAlso m_Store_ID.HasValue = True AndAlso value.Equals(m_Store_ID) = False Then
            m_Store_ID = value
            NotifyPropertyChanged("Store_ID")
        End If
    End Set
End Property
''' <summary>
''' The setter does not limit the value to any set of letters. Any non-empty string is stored, and
''' the lowercase and uppercase forms of a letter count as different values.
''' </summary>
Public Property Locked_YN() As String
    Get
        Return m_Locked_YN
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Locked_YN) = True Then
            m_Locked_YN = value
            NotifyPropertyChanged("Locked_YN")
        ElseIf String.IsNullOrEmpty(m_Locked_YN) = False And String.IsNullOrEmpty(value) = True Then
            m_Locked_YN = value
            NotifyPropertyChanged("Locked_YN")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Locked_YN) = False AndAlso value.Equals(m_Locked_YN) = False Then
            m_Locked_YN = value
            NotifyPropertyChanged("Locked_YN")
        End If
    End Set
End Property
''' <summary>
''' Date equality compares ticks only. Two values with the same ticks but a different Kind are equal
''' here, so the field keeps the Kind it already had and no event is raised.
''' </summary>
Public Property Locked_DT() As Nullable(Of Date)
    Get
        If m_Locked_DT.HasValue = False Then
            Return Nothing
        Else
            Return m_Locked_DT.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Date))
        If value.HasValue = True And m_Locked_DT.HasValue = False Then
            m_Locked_DT = value
            NotifyPropertyChanged("Locked_DT")
        ElseIf m_Locked_DT.HasValue = True And value.HasValue = False Then
            m_Locked_DT = value
            NotifyPropertyChanged("Locked_DT")
        ElseIf value.HasValue = True AndAlso m_Locked_DT.HasValue = True AndAlso value.Equals(m_Locked_DT) = False Then
            m_Locked_DT = value
            NotifyPropertyChanged("Locked_DT")
        End If
    End Set
End Property
''' <summary>
''' Two values one tick apart count as different, so a value that differs only below the second is
''' still stored and raised.
''' </summary>
Public Property Change_Dt() As Nullable(Of Date)
    Get
        If m_Change_Dt.HasValue = False Then
            Return Nothing
        Else
            Return m_Change_Dt.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Date))
        If value.HasValue = True And m_Change_Dt.HasValue = False Then
            m_Change_Dt = value
            NotifyPropertyChanged("Change_Dt")
        ElseIf m_Change_Dt.HasValue = True And value.HasValue = False Then
            m_Change_Dt = value
            NotifyPropertyChanged("Change_Dt")
        ElseIf value.HasValue = True AndAlso m_Change_Dt.HasValue = True AndAlso value.Equals(m_Change_Dt) = False Then
            m_Change_Dt = value
            NotifyPropertyChanged("Change_Dt")
        End If
    End Set
End Property
''' <summary>
''' The setter has no write-once rule. A later value, or Nothing, replaces the date through the
''' usual branches.
''' </summary>
Public Property Creat_DT() As Nullable(Of Date)
    Get
        If m_Creat_DT.HasValue = False Then
            Return Nothing
        Else
            Return m_Creat_DT.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Date))
        If value.HasValue = True And m_Creat_DT.HasValue = False Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
        ElseIf m_Creat_DT.HasValue = True And value.HasValue = False Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
        ElseIf value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso value.Equals(m_Creat_DT) = False Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
        End If
    End Set
End Property
''' <summary>
''' LoadDataFromDto writes this through the setter like every other field, so a value from the dto
''' replaces the local one whenever the two non-empty strings differ.
''' </summary>
Public Property Creat_BY() As String
    Get
        Return m_Creat_BY
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
        ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value) = True Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso value.Equals(m_Creat_BY) = False Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
        End If
    End Set
End Property
''' <summary>
''' The class never fills this field by itself. It holds only what a caller, a constructor argument
''' or a dto supplies.
''' </summary>
Public Property Mod_BY() As String
    Get
        Return m_Mod_BY
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
        ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(value) = True Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False AndAlso value.Equals(m_Mod_BY) = False Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
        End If
    End Set
End Property
''' <summary>
''' A value equal to the current one is dropped without an event, so setting the same flag again
''' during a bulk edit raises nothing for Activ_YN.
''' </summary>
Public Property Activ_YN() As String
    Get
        Return m_Activ_YN
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
        ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value) = True Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso value.Equals(m_Activ_YN) = False Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
        End If
    End Set
End Property
''' <summary>
''' Worked case: with the field at 2, setting 2.0 makes no change, because Decimal equality compares
''' the numeric value. With the field at 2, setting Nothing clears it and raises Warehouse_ID.
''' </summary>
Public Property Warehouse_ID() As Nullable(Of Decimal)
    Get
        If m_Warehouse_ID.HasValue = False Then
            Return Nothing
        Else
            Return m_Warehouse_ID.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        If value.HasValue = True And m_Warehouse_ID.HasValue = False Then
            m_Warehouse_ID = value
            NotifyPropertyChanged("Warehouse_ID")
        ElseIf m_Warehouse_ID.HasValue = True And value.HasValue = False Then
            m_Warehouse_ID = value
            NotifyPropertyChanged("Warehouse_ID")
        ElseIf value.HasValue = True AndAlso m_Warehouse_ID.HasValue = True AndAlso value.Equals(m_Warehouse_ID) = False Then
            m_Warehouse_ID = value
            NotifyPropertyChanged("Warehouse_ID")
        End If
    End Set
End Property
''' <summary>
''' To test whether this differs from OriginalBill_Breakdown_ID, use Equals. In VB, = on two empty
''' Nullables yields Nothing, which an If treats as False, while Equals reports two empty values as
''' equal.
''' </summary>
Public Property Bill_Breakdown_ID() As Nullable(Of Decimal)
    Get
        If m_Bill_Breakdown_ID.HasValue = False Then
            Return Nothing
        Else
            Return m_Bill_Breakdown_ID.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        If value.HasValue = True And m_Bill_Breakdown_ID.HasValue = False Then
            m_Bill_Breakdown_ID = value
            NotifyPropertyChanged("Bill_Breakdown_ID")
        ElseIf m_Bill_Breakdown_ID.HasValue = True And value.HasValue = False Then
            m_Bill_Breakdown_ID = value
            NotifyPropertyChanged("Bill_Breakdown_ID")
        ElseIf value.HasValue = True AndAlso m_Bill_Breakdown_ID.HasValue = True AndAlso value.Equals(m_Bill_Breakdown_ID) = False Then
            m_Bill_Breakdown_ID = value
            NotifyPropertyChanged("Bill_Breakdown_ID")
        End If
    End Set
End Property
''' <summary>
''' The stored text is case-sensitive, so "y" and "Y" are two different values and a change between
''' them raises the event.
''' </summary>
Public Property Use_Default_Starting_Cash_YN() As String
    Get
        Return m_Use_Default_Starting_Cash_YN
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) = True Then
            m_Use_Default_Starting_Cash_YN = value
            NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
        ElseIf String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) = False And String.IsNullOrEmpty(value) = True Then
            m_Use_Default_Starting_Cash_YN = value
            NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) = False AndAlso value.Equals(m_Use_Default_Starting_Cash_YN) = False Then
            m_Use_Default_Starting_Cash_YN = value
            NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
        End If
    End Set
End Property
''' <summary>
''' Empty and 0 are different states here. Setting 0 on an empty field takes the first branch and
''' raises the event, and setting Nothing over 0 clears it again.
''' </summary>
Public Property StoreLiveCloud_User_ID() As Nullable(Of Decimal)
    Get
        If m_StoreLiveCloud_User_ID.HasValue = False Then
            Return Nothing
        Else
            Return m_StoreLiveCloud_User_ID.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        If value.HasValue = True And m_StoreLiveCloud_User_ID.HasValue = False Then
            m_StoreLiveCloud_User_ID = value
            NotifyPropertyChanged("StoreLiveCloud_User_ID")
        ElseIf m_StoreLiveCloud_User_ID.HasValue = True And value.HasValue = False Then
            m_StoreLiveCloud_User_ID = value
            NotifyPropertyChanged("StoreLiveCloud_User_ID")
        ElseIf value.HasValue = True AndAlso m_StoreLiveCloud_User_ID.HasValue = True AndAlso value.Equals(m_StoreLiveCloud_User_ID) = False Then
            m_StoreLiveCloud_User_ID = value
            NotifyPropertyChanged("StoreLiveCloud_User_ID")
        End If
    End Set
End Property
''' <summary>
''' Each custom label property has its own field, setter and event name. No code here links one
''' label to another, so changing one never touches the rest.
''' </summary>
Public Property lblCustomDropdown1() As String
    Get
        Return m_lblCustomDropdown1
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown1) = True Then
            m_lblCustomDropdown1 = value
            NotifyPropertyChanged("lblCustomDropdown1")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown1) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown1 = value
            NotifyPropertyChanged("lblCustomDropdown1")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown1) = False AndAlso value.Equals(m_lblCustomDropdown1) = False Then
            m_lblCustomDropdown1 = value
            NotifyPropertyChanged("lblCustomDropdown1")
        End If
    End Set
End Property
Public Property lblCustomDropdown2() As String
    Get
        Return m_lblCustomDropdown2
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown2) = True Then
            m_lblCustomDropdown2 = value
            NotifyPropertyChanged("lblCustomDropdown2")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown2) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown2 = value
            NotifyPropertyChanged("lblCustomDropdown2")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown2) = False AndAlso value.Equals(m_lblCustomDropdown2) = False Then
            m_lblCustomDropdown2 = value
            NotifyPropertyChanged("lblCustomDropdown2")
        End If
    End Set
End Property
''' <summary>
''' Worked load example: with the field at "B", a dto carrying "" stores "" and raises
''' lblCustomDropdown3. A later dto carrying Nothing then leaves the "" in place without an event.
''' </summary>
Public Property lblCustomDropdown3() As String
    Get
        Return m_lblCustomDropdown3
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown3) = True Then
            m_lblCustomDropdown3 = value
            NotifyPropertyChanged("lblCustomDropdown3")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown3) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown3 = value
            NotifyPropertyChanged("lblCustomDropdown3")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown3) = False AndAlso value.Equals(m_lblCustomDropdown3) = False Then
            m_lblCustomDropdown3 = value
            NotifyPropertyChanged("lblCustomDropdown3")
        End If
    End Set
End Property
Public Property lblCustomDropdown4() As String
    Get
        Return m_lblCustomDropdown4
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown4) = True Then
            m_lblCustomDropdown4 = value
            NotifyPropertyChanged("lblCustomDropdown4")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown4) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown4 = value
            NotifyPropertyChanged("lblCustomDropdown4")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown4) = False AndAlso value.Equals(m_lblCustomDropdown4) = False Then
            m_lblCustomDropdown4 = value
            NotifyPropertyChanged("lblCustomDropdown4")
        End If
    End Set
End Property
Public Property lblCustomDropdown5() As String
    Get
        Return m_lblCustomDropdown5
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown5) = True Then
            m_lblCustomDropdown5 = value
            NotifyPropertyChanged("lblCustomDropdown5")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown5) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown5 = value
            NotifyPropertyChanged("lblCustomDropdown5")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown5) = False AndAlso value.Equals(m_lblCustomDropdown5) = False Then
            m_lblCustomDropdown5 = value
            NotifyPropertyChanged("lblCustomDropdown5")
        End If
    End Set
End Property
Public Property lblCustomDropdown6() As String
    Get
        Return m_lblCustomDropdown6
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown6) = True Then
            m_lblCustomDropdown6 = value
            NotifyPropertyChanged("lblCustomDropdown6")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown6) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown6 = value
            NotifyPropertyChanged("lblCustomDropdown6")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown6) = False AndAlso value.Equals(m_lblCustomDropdown6) = False Then
            m_lblCustomDropdown6 = value
            NotifyPropertyChanged("lblCustomDropdown6")
        End If
    End Set
End Property
Public Property lblCustomDropdown7() As String
    Get
        Return m_lblCustomDropdown7
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown7) = True Then
            m_lblCustomDropdown7 = value
            NotifyPropertyChanged("lblCustomDropdown7")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown7) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown7 = value
            NotifyPropertyChanged("lblCustomDropdown7")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown7) = False AndAlso value.Equals(m_lblCustomDropdown7) = False Then
            m_lblCustomDropdown7 = value
            NotifyPropertyChanged("lblCustomDropdown7")
        End If
    End Set
End Property
Public Property lblCustomDropdown8() As String
    Get
        Return m_lblCustomDropdown8
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomDropdown8) = True Then
            m_lblCustomDropdown8 = value
            NotifyPropertyChanged("lblCustomDropdown8")
        ElseIf String.IsNullOrEmpty(m_lblCustomDropdown8) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomDropdown8 = value
            NotifyPropertyChanged("lblCustomDropdown8")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomDropdown8) = False AndAlso value.Equals(m_lblCustomDropdown8) = False Then
            m_lblCustomDropdown8 = value
            NotifyPropertyChanged("lblCustomDropdown8")
        End If
    End Set
End Property
''' <summary>
''' The setter imposes no length limit, so text of any length is stored and GetDto passes it on
''' unchanged.
''' </summary>
Public Property lblCustomText9() As String
    Get
        Return m_lblCustomText9
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomText9) = True Then
            m_lblCustomText9 = value
            NotifyPropertyChanged("lblCustomText9")
        ElseIf String.IsNullOrEmpty(m_lblCustomText9) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomText9 = value
            NotifyPropertyChanged("lblCustomText9")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomText9) = False AndAlso value.Equals(m_lblCustomText9) = False Then
            m_lblCustomText9 = value
            NotifyPropertyChanged("lblCustomText9")
        End If
    End Set
End Property
Public Property lblCustomText10() As String
    Get
        Return m_lblCustomText10
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomText10) = True Then
            m_lblCustomText10 = value
            NotifyPropertyChanged("lblCustomText10")
        ElseIf String.IsNullOrEmpty(m_lblCustomText10) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomText10 = value
            NotifyPropertyChanged("lblCustomText10")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomText10) = False AndAlso value.Equals(m_lblCustomText10) = False Then
            m_lblCustomText10 = value
            NotifyPropertyChanged("lblCustomText10")
        End If
    End Set
End Property
''' <summary>
''' As a date, this label follows the Nullable rule rather than the string rule: Nothing set over a
''' stored date clears it and raises lblCustomDate11.
''' </summary>
Public Property lblCustomDate11() As Nullable(Of Date)
    Get
        If m_lblCustomDate11.HasValue = False Then
            Return Nothing
        Else
            Return m_lblCustomDate11.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Date))
        If value.HasValue = True And m_lblCustomDate11.HasValue = False Then
            m_lblCustomDate11 = value
            NotifyPropertyChanged("lblCustomDate11")
        ElseIf m_lblCustomDate11.HasValue = True And value.HasValue = False Then
            m_lblCustomDate11 = value
            NotifyPropertyChanged("lblCustomDate11")
        ElseIf value.HasValue = True AndAlso m_lblCustomDate11.HasValue = True AndAlso value.Equals(m_lblCustomDate11) = False Then
            m_lblCustomDate11 = value
            NotifyPropertyChanged("lblCustomDate11")
        End If
    End Set
End Property
Public Property lblCustomText12() As String
    Get
        Return m_lblCustomText12
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_lblCustomText12) = True Then
            m_lblCustomText12 = value
            NotifyPropertyChanged("lblCustomText12")
        ElseIf String.IsNullOrEmpty(m_lblCustomText12) = False And String.IsNullOrEmpty(value) = True Then
            m_lblCustomText12 = value
            NotifyPropertyChanged("lblCustomText12")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_lblCustomText12) = False AndAlso value.Equals(m_lblCustomText12) = False Then
            m_lblCustomText12 = value
            NotifyPropertyChanged("lblCustomText12")
        End If
    End Set
End Property
''' <summary>
''' The value is stored as text, so leading zeros are kept and a change from "0012" to "12" counts
''' as a change.
''' </summary>
Public Property Card_No_TX() As String
    Get
        Return m_Card_No_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Card_No_TX) = True Then
            m_Card_No_TX = value
            NotifyPropertyChanged("Card_No_TX")
        ElseIf String.IsNullOrEmpty(m_Card_No_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Card_No_TX = value
            NotifyPropertyChanged("Card_No_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Card_No_TX) = False AndAlso value.Equals(m_Card_No_TX) = False Then
            m_Card_No_TX = value
            NotifyPropertyChanged("Card_No_TX")
        End If
    End Set
End Property
''' <summary>
''' Although it is named as an id, this is a string and follows the string rule, not the Nullable
''' one, so "" and Nothing are treated as the same empty value.
''' </summary>
Public Property Accounting_Link_ID() As String
    Get
        Return m_Accounting_Link_ID
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Accounting_Link_ID) = True Then
            m_Accounting_Link_ID = value
            NotifyPropertyChanged("Accounting_Link_ID")
        ElseIf String.IsNullOrEmpty(m_Accounting_Link_ID) = False And String.IsNullOrEmpty(value) = True Then
            m_Accounting_Link_ID = value
            NotifyPropertyChanged("Accounting_Link_ID")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Accounting_Link_ID) = False AndAlso value.Equals(m_Accounting_Link_ID) = False Then
            m_Accounting_Link_ID = value
            NotifyPropertyChanged("Accounting_Link_ID")
        End If
    End Set
End Property
''' <summary>
''' The class never fills this from the clock. The value comes only from callers, constructor
''' arguments and dtos, and Nothing set over a stored time clears it.
''' </summary>
Public Property Last_Sync_DT() As Nullable(Of Date)
    Get
        If m_Last_Sync_DT.HasValue = False Then
            Return Nothing
        Else
            Return m_Last_Sync_DT.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Date))
        If value.HasValue = True And m_Last_Sync_DT.HasValue = False Then
            m_Last_Sync_DT = value
            NotifyPropertyChanged("Last_Sync_DT")
        ElseIf m_Last_Sync_DT.HasValue = True And value.HasValue = False Then
            m_Last_Sync_DT = value
            NotifyPropertyChanged("Last_Sync_DT")
        ElseIf value.HasValue = True AndAlso m_Last_Sync_DT.HasValue = True AndAlso value.Equals(m_Last_Sync_DT) = False Then
            m_Last_Sync_DT = value
            NotifyPropertyChanged("Last_Sync_DT")
        End If
    End Set
End Property
''' <summary>
''' Setting the same instant again raises nothing, so listeners hear only about a real change in
''' ticks.
''' </summary>
Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
    Get
        If m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = False Then
            Return Nothing
        Else
            Return m_StoreLiveCloud_LastLocalUpdate_DT.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Date))
        If value.HasValue = True And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = False Then
            m_StoreLiveCloud_LastLocalUpdate_DT = value
            NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
        ElseIf m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = True And value.HasValue = False Then
            m_StoreLiveCloud_LastLocalUpdate_DT = value
            NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
        ElseIf value.HasValue = True AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = True AndAlso value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) = False Then
            m_StoreLiveCloud_LastLocalUpdate_DT = value
            NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
        End If
    End Set
End Property
''' <summary>
''' This field is held apart from Email_TX and UserName. None of the three is derived from another,
''' and each changes only through its own setter.
''' </summary>
Public Property Email_Username_TX() As String
    Get
        Return m_Email_Username_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Email_Username_TX) = True Then
            m_Email_Username_TX = value
            NotifyPropertyChanged("Email_Username_TX")
        ElseIf String.IsNullOrEmpty(m_Email_Username_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Email_Username_TX = value
            NotifyPropertyChanged("Email_Username_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Email_Username_TX) = False AndAlso value.Equals(m_Email_Username_TX) = False Then
            m_Email_Username_TX = value
            NotifyPropertyChanged("Email_Username_TX")
        End If
    End Set
End Property
''' <summary>
''' The port is kept as text with no range check. " 25" with a leading space and "25" are different
''' values, and both are stored as given.
''' </summary>
Public Property Server_Port_TX() As String
    Get
        Return m_Server_Port_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Server_Port_TX) = True Then
            m_Server_Port_TX = value
            NotifyPropertyChanged("Server_Port_TX")
        ElseIf String.IsNullOrEmpty(m_Server_Port_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Server_Port_TX = value
            NotifyPropertyChanged("Server_Port_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Server_Port_TX) = False AndAlso value.Equals(m_Server_Port_TX) = False Then
            m_Server_Port_TX = value
            NotifyPropertyChanged("Server_Port_TX")
        End If
    End Set
End Property
''' <summary>
''' The setter does no parsing or trimming. A trailing slash makes a different value, so setting
''' "x/" after "x" raises the event.
''' </summary>
Public Property Server_URL_TX() As String
    Get
        Return m_Server_URL_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Server_URL_TX) = True Then
            m_Server_URL_TX = value
            NotifyPropertyChanged("Server_URL_TX")
        ElseIf String.IsNullOrEmpty(m_Server_URL_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Server_URL_TX = value
            NotifyPropertyChanged("Server_URL_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Server_URL_TX) = False AndAlso value.Equals(m_Server_URL_TX) = False Then
            m_Server_URL_TX = value
            NotifyPropertyChanged("Server_URL_TX")
        End If
    End Set
End Property
''' <summary>
''' Any non-empty text is accepted. The class never reduces it to a Boolean; whoever reads it must
''' interpret the text.
''' </summary>
Public Property Use_SSL_YN() As String
    Get
        Return m_Use_SSL_YN
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Use_SSL_YN) = True Then
            m_Use_SSL_YN = value
            NotifyPropertyChanged("Use_SSL_YN")
        ElseIf String.IsNullOrEmpty(m_Use_SSL_YN) = False And String.IsNullOrEmpty(value) = True Then
            m_Use_SSL_YN = value
            NotifyPropertyChanged("Use_SSL_YN")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Use_SSL_YN) = False AndAlso value.Equals(m_Use_SSL_YN) = False Then
            m_Use_SSL_YN = value
            NotifyPropertyChanged("Use_SSL_YN")
        End If
    End Set
End Property
''' <summary>
''' The value is held as given in this field and copied as is into the Old snapshot, the Org
''' baseline, each dto and each clone. OriginalEmail_Password_TX returns the baseline copy.
''' </summary>
Public Property Email_Password_TX() As String
    Get
        Return m_Email_Password_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Email_Password_TX) = True Then
            m_Email_Password_TX = value
            NotifyPropertyChanged("Email_Password_TX")
        ElseIf String.IsNullOrEmpty(m_Email_Password_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Email_Password_TX = value
            NotifyPropertyChanged("Email_Password_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Email_Password_TX) = False AndAlso value.Equals(m_Email_Password_TX) = False Then
            m_Email_Password_TX = value
            NotifyPropertyChanged("Email_Password_TX")
        End If
    End Set
End Property
''' <summary>
''' This follows the same Nullable rule as the other ids. It is independent of PkId, which reads
''' only UserId.
''' </summary>
Public Property Web_User_ID() As Nullable(Of Decimal)
    Get
        If m_Web_User_ID.HasValue = False Then
            Return Nothing
        Else
            Return m_Web_User_ID.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        If value.HasValue = True And m_Web_User_ID.HasValue = False Then
            m_Web_User_ID = value
            NotifyPropertyChanged("Web_User_ID")
        ElseIf m_Web_User_ID.HasValue = True And value.HasValue = False Then
            m_Web_User_ID = value
            NotifyPropertyChanged("Web_User_ID")
        ElseIf value.HasValue = True AndAlso m_Web_User_ID.HasValue = True AndAlso value.Equals(m_Web_User_ID) = False Then
            m_Web_User_ID = value
            NotifyPropertyChanged("Web_User_ID")
        End If
    End Set
End Property
''' <summary>
''' The display text and the sender name are two separate fields with separate events, so setting
''' one leaves the other as it was.
''' </summary>
Public Property Email_From_Display_TX() As String
    Get
        Return m_Email_From_Display_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Email_From_Display_TX) = True Then
            m_Email_From_Display_TX = value
            NotifyPropertyChanged("Email_From_Display_TX")
        ElseIf String.IsNullOrEmpty(m_Email_From_Display_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Email_From_Display_TX = value
            NotifyPropertyChanged("Email_From_Display_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Email_From_Display_TX) = False AndAlso value.Equals(m_Email_From_Display_TX) = False Then
            m_Email_From_Display_TX = value
            NotifyPropertyChanged("Email_From_Display_TX")
        End If
    End Set
End Property
Public Property Email_From_Name_TX() As String
    Get
        Return m_Email_From_Name_TX
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Email_From_Name_TX) = True Then
            m_Email_From_Name_TX = value
            NotifyPropertyChanged("Email_From_Name_TX")
        ElseIf String.IsNullOrEmpty(m_Email_From_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
            m_Email_From_Name_TX = value
            NotifyPropertyChanged("Email_From_Name_TX")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Email_From_Name_TX) = False AndAlso value.Equals(m_Email_From_Name_TX) = False Then
            m_Email_From_Name_TX = value
            NotifyPropertyChanged("Email_From_Name_TX")
        End If
    End Set
End Property
Public Property RemoteMobileOrCloudUser_YN() As String
    Get
        Return m_RemoteMobileOrCloudUser_YN
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_RemoteMobileOrCloudUser_YN) = True Then
            m_RemoteMobileOrCloudUser_YN = value
            NotifyPropertyChanged("RemoteMobileOrCloudUser_YN")
        ElseIf String.IsNullOrEmpty(m_RemoteMobileOrCloudUser_YN) = False And String.IsNullOrEmpty(value) = True Then
            m_RemoteMobileOrCloudUser_YN = value
            NotifyPropertyChanged("RemoteMobileOrCloudUser_YN")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_RemoteMobileOrCloudUser_YN) = False AndAlso value.Equals(m_RemoteMobileOrCloudUser_YN) = False Then
            m_RemoteMobileOrCloudUser_YN = value
            NotifyPropertyChanged("RemoteMobileOrCloudUser_YN")
        End If
    End Set
End Property
''' <summary>
''' The value is only stored and raised here. Nothing in this class reads it or ties it to the
''' UserPws passwords.
''' </summary>
Public Property ChangePasswordOnLogin_YN() As String
    Get
        Return m_ChangePasswordOnLogin_YN
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_ChangePasswordOnLogin_YN) = True Then
            m_ChangePasswordOnLogin_YN = value
            NotifyPropertyChanged("ChangePasswordOnLogin_YN")
        ElseIf String.IsNullOrEmpty(m_ChangePasswordOnLogin_YN) = False And String.IsNullOrEmpty(value) = True Then
            m_ChangePasswordOnLogin_YN = value
            NotifyPropertyChanged("ChangePasswordOnLogin_YN")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_ChangePasswordOnLogin_YN) = False AndAlso value.Equals(m_ChangePasswordOnLogin_YN) = False Then
            m_ChangePasswordOnLogin_YN = value
            NotifyPropertyChanged("ChangePasswordOnLogin_YN")
        End If
    End Set
End Property
''' <summary>
''' This flag is stored independently of Lot_DT and Daily_Lot_NR; setting it neither clears nor
''' fills either of them.
''' </summary>
Public Property RequireLotTracking_YN() As String
    Get
        Return m_RequireLotTracking_YN
    End Get
    Set(ByVal value As String)
        If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_RequireLotTracking_YN) = True Then
            m_RequireLotTracking_YN = value
            NotifyPropertyChanged("RequireLotTracking_YN")
        ElseIf String.IsNullOrEmpty(m_RequireLotTracking_YN) = False And String.IsNullOrEmpty(value) = True Then
            m_RequireLotTracking_YN = value
            NotifyPropertyChanged("RequireLotTracking_YN")
        ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_RequireLotTracking_YN) = False AndAlso value.Equals(m_RequireLotTracking_YN) = False Then
            m_RequireLotTracking_YN = value
            NotifyPropertyChanged("RequireLotTracking_YN")
        End If
    End Set
End Property
''' <summary>
''' Both the date and the time of day take part in the comparison, so moving the same day to another
''' hour counts as a change.
''' </summary>
Public Property Lot_DT() As Nullable(Of Date)
    Get
        If m_Lot_DT.HasValue = False Then
            Return Nothing
        Else
            Return m_Lot_DT.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Date))
        If value.HasValue = True And m_Lot_DT.HasValue = False Then
            m_Lot_DT = value
            NotifyPropertyChanged("Lot_DT")
        ElseIf m_Lot_DT.HasValue = True And value.HasValue = False Then
            m_Lot_DT = value
            NotifyPropertyChanged("Lot_DT")
        ElseIf value.HasValue = True AndAlso m_Lot_DT.HasValue = True AndAlso value.Equals(m_Lot_DT) = False Then
            m_Lot_DT = value
            NotifyPropertyChanged("Lot_DT")
        End If
    End Set
End Property
''' <summary>
''' Decimal equality ignores scale, so 3 and 3.0 are equal and raise nothing. There is no range
''' check, so a negative number is stored like any other.
''' </summary>
Public Property Daily_Lot_NR() As Nullable(Of Decimal)
    Get
        If m_Daily_Lot_NR.HasValue = False Then
            Return Nothing
        Else
            Return m_Daily_Lot_NR.Value
        End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        If value.HasValue = True And m_Daily_Lot_NR.HasValue = False Then
            m_Daily_Lot_NR = value
            NotifyPropertyChanged("Daily_Lot_NR")
        ElseIf m_Daily_Lot_NR.HasValue = True And value.HasValue = False Then
            m_Daily_Lot_NR = value
            NotifyPropertyChanged("Daily_Lot_NR")
        ElseIf value.HasValue = True AndAlso m_Daily_Lot_NR.HasValue = True AndAlso value.Equals(m_Daily_Lot_NR) = False Then
            m_Daily_Lot_NR = value
            NotifyPropertyChanged("Daily_Lot_NR")
        End If
    End Set
End Property
''' <summary>
''' Org values hold the baseline from the last AcceptChanges. They stay Nothing until that has run,
''' for example after the field constructor or on a clone.
''' </summary>
Private m_OrgUserId As Nullable(Of Decimal)
''' <summary>
''' This returns the field with no conversion. After the field constructor, or on a clone, it reads
''' Nothing even when UserId has a value, and CancelEdit never touches it.
''' </summary>
Public ReadOnly Property OriginalUserId() As Nullable(Of Decimal)
    Get
        Return m_OrgUserId
    End Get
End Property
Private m_OrgName As String
''' <summary>
''' With VB's = operator, Nothing and "" compare equal, while String.Equals treats them as
''' different. This matters because the setter rule can leave Name as "" where this baseline holds
''' Nothing, for example after setting "A" and then "".
''' </summary>
Public ReadOnly Property OriginalName() As String
    Get
        Return m_OrgName
    End Get
End Property
Private m_OrgPOS_Security_GP As Nullable(Of Decimal)
''' <summary>
''' Equals on the two Nullables is the dependable way to test for a change since the last accept.
''' Empty against empty is equal, and 4 against 4.0 is equal too.
''' </summary>
Public ReadOnly Property OriginalPOS_Security_GP() As Nullable(Of Decimal)
    Get
        Return m_OrgPOS_Security_GP
    End Get
End Property
Private m_OrgUserName As String
Public ReadOnly Property OriginalUserName() As String
    Get
        Return m_OrgUserName
    End Get
End Property
Private m_OrgEmail_TX As String
Public ReadOnly Property OriginalEmail_TX() As String
    Get
        Return m_OrgEmail_TX
    End Get
End Property
Private m_OrgUserNum As String
Public ReadOnly Property OriginalUserNum() As String
    Get
        Return m_OrgUserNum
    End Get
End Property
Private m_OrgStore_ID As Nullable(Of Decimal)
Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
    Get
        Return m_OrgStore_ID
    End Get
End Property
Private m_OrgLocked_YN As String
Public ReadOnly Property OriginalLocked_YN() As String
    Get
        Return m_OrgLocked_YN
    End Get
End Property
Private m_OrgLocked_DT As Nullable(Of Date)
''' <summary>
''' This holds the lock time as last accepted. A lock that is set and then cleared before the next
''' AcceptChanges never appears here.
''' </summary>
Public ReadOnly Property OriginalLocked_DT() As Nullable(Of Date)
    Get
        Return m_OrgLocked_DT
    End Get
End Property
Private m_OrgChange_Dt As Nullable(Of Date)
Public ReadOnly Property OriginalChange_Dt() As Nullable(Of Date)
    Get
        Return m_OrgChange_Dt
    End Get
End Property
Private m_OrgCreat_DT As Nullable(Of Date)
Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
    Get
        Return m_OrgCreat_DT
    End Get
End Property
Private m_OrgCreat_BY As String
Public ReadOnly Property OriginalCreat_BY() As String
    Get
        Return m_OrgCreat_BY
    End Get
End Property
Private m_OrgMod_BY As String
Public ReadOnly Property OriginalMod_BY() As String
    Get
        Return m_OrgMod_BY
    End Get
End Property
Private m_OrgActiv_YN As String
Public ReadOnly Property OriginalActiv_YN() As String
    Get
        Return m_OrgActiv_YN
    End Get
End Property
Private m_OrgWarehouse_ID As Nullable(Of Decimal)
Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
    Get
        Return m_OrgWarehouse_ID
    End Get
End Property
Private m_OrgBill_Breakdown_ID As Nullable(Of Decimal)
Public ReadOnly Property OriginalBill_Breakdown_ID() As Nullable(Of Decimal)
    Get
        Return m_OrgBill_Breakdown_ID
    End Get
End Property
Private m_OrgUse_Default_Starting_Cash_YN As String
Public ReadOnly Property OriginalUse_Default_Starting_Cash_YN() As String
    Get
        Return m_OrgUse_Default_Starting_Cash_YN
    End Get
End Property
Private m_OrgStoreLiveCloud_User_ID As Nullable(Of Decimal)
Public ReadOnly Property OriginalStoreLiveCloud_User_ID() As Nullable(Of Decimal)
    Get
        Return m_OrgStoreLiveCloud_User_ID
    End Get
End Property
Private m_OrglblCustomDropdown1 As String
Public ReadOnly Property OriginallblCustomDropdown1() As String
    Get
        Return m_OrglblCustomDropdown1
    End Get
End Property
Private m_OrglblCustomDropdown2 As String
Public ReadOnly Property OriginallblCustomDropdown2() As String
    Get
        Return m_OrglblCustomDropdown2
    End Get
End Property
Private m_OrglblCustomDropdown3 As String
Public ReadOnly Property OriginallblCustomDropdown3() As String
    Get
        Return m_OrglblCustomDropdown3
    End Get
End Property
Private m_OrglblCustomDropdown4 As String
Public ReadOnly Property OriginallblCustomDropdown4() As String
    Get
        Return m_OrglblCustomDropdown4
    End Get
End Property
Private m_OrglblCustomDropdown5 As String
Public ReadOnly Property OriginallblCustomDropdown5() As String
    Get
        Return m_OrglblCustomDropdown5
    End Get
End Property
Private m_OrglblCustomDropdown6 As String
Public ReadOnly Property OriginallblCustomDropdown6() As String
    Get
        Return m_OrglblCustomDropdown6
    End Get
End Property
Private m_OrglblCustomDropdown7 As String
Public ReadOnly Property OriginallblCustomDropdown7() As String
    Get
        Return m_OrglblCustomDropdown7
    End Get
End Property
Private m_OrglblCustomDropdown8 As String
Public ReadOnly Property OriginallblCustomDropdown8() As String
    Get
        Return m_OrglblCustomDropdown8
    End Get
End Property
Private m_OrglblCustomText9 As String
Public ReadOnly Property OriginallblCustomText9() As String
    Get
        Return m_OrglblCustomText9
    End Get
End Property
Private m_OrglblCustomText10 As String
Public ReadOnly Property OriginallblCustomText10() As String
    Get
        Return m_OrglblCustomText10
    End Get
End Property
Private m_OrglblCustomDate11 As Nullable(Of Date)
Public ReadOnly Property OriginallblCustomDate11() As Nullable(Of Date)
    Get
        Return m_OrglblCustomDate11
    End Get
End Property
Private m_OrglblCustomText12 As String
Public ReadOnly Property OriginallblCustomText12() As String
    Get
        Return m_OrglblCustomText12
    End Get
End Property
Private m_OrgCard_No_TX As String
Public ReadOnly Property OriginalCard_No_TX() As String
    Get
        Return m_OrgCard_No_TX
    End Get
End Property
Private m_OrgAccounting_Link_ID As String
Public ReadOnly Property OriginalAccounting_Link_ID() As String
    Get
        Return m_OrgAccounting_Link_ID
    End Get
End Property
Private m_OrgLast_Sync_DT As Nullable(Of Date)
Public ReadOnly Property OriginalLast_Sync_DT() As Nullable(Of Date)
    Get
        Return m_OrgLast_Sync_DT
    End Get
End Property
Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
    Get
        Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
    End Get
End Property
Private m_OrgEmail_Username_TX As String
Public ReadOnly Property OriginalEmail_Username_TX() As String
    Get
        Return m_OrgEmail_Username_TX
    End Get
End Property
Private m_OrgServer_Port_TX As String
Public ReadOnly Property OriginalServer_Port_TX() As String
    Get
        Return m_OrgServer_Port_TX
    End Get
End Property
Private m_OrgServer_URL_TX As String
Public ReadOnly Property OriginalServer_URL_TX() As String
    Get
        Return m_OrgServer_URL_TX
    End Get
End Property
Private m_OrgUse_SSL_YN As String
Public ReadOnly Property OriginalUse_SSL_YN() As String
    Get
        Return m_OrgUse_SSL_YN
    End Get
End Property
Private m_OrgEmail_Password_TX As String
Public ReadOnly Property OriginalEmail_Password_TX() As String
    Get
        Return m_OrgEmail_Password_TX
    End Get
End Property
Private m_OrgWeb_User_ID As Nullable(Of Decimal)
Public ReadOnly Property OriginalWeb_User_ID() As Nullable(Of Decimal)
    Get
        Return m_OrgWeb_User_ID
    End Get
End Property
Private m_OrgEmail_From_Display_TX As String
Public ReadOnly Property OriginalEmail_From_Display_TX() As String
    Get
        Return m_OrgEmail_From_Display_TX
    End Get
End Property
Private m_OrgEmail_From_Name_TX As String
Public ReadOnly Property OriginalEmail_From_Name_TX() As String
    Get
        Return m_OrgEmail_From_Name_TX
    End Get
End Property
Private m_OrgRemoteMobileOrCloudUser_YN As String
Public ReadOnly Property OriginalRemoteMobileOrCloudUser_YN() As String
    Get
        Return m_OrgRemoteMobileOrCloudUser_YN
    End Get
End Property
Private m_OrgChangePasswordOnLogin_YN As String
Public ReadOnly Property OriginalChangePasswordOnLogin_YN() As String
    Get
        Return m_OrgChangePasswordOnLogin_YN
    End Get
End Property
Private m_OrgRequireLotTracking_YN As String
Public ReadOnly Property OriginalRequireLotTracking_YN() As String
    Get
        Return m_OrgRequireLotTracking_YN
    End Get
End Property
Private m_OrgLot_DT As Nullable(Of Date)
Public ReadOnly Property OriginalLot_DT() As Nullable(Of Date)
    Get
        Return m_OrgLot_DT
    End Get
End Property
Private m_OrgDaily_Lot_NR As Nullable(Of Decimal)
Public ReadOnly Property OriginalDaily_Lot_NR() As Nullable(Of Decimal)
    Get
        Return m_OrgDaily_Lot_NR
    End Get
End Property
''' <summary>
''' This is the boxed UserId, and it is Nothing while the user has no id.
''' </summary>
Public Overrides ReadOnly Property PkId() As Object
    Get
        ' Boxing a Nullable(Of Decimal) gives Nothing when it is empty and a boxed Decimal, not a
        ' boxed Nullable, when it is set. Callers can therefore test PkId Is Nothing or cast it
        ' straight to Decimal.
        Return UserId
    End Get
End Property

''' <summary>
''' This loads and accepts in one step, so the loaded values become the Original baseline.
''' </summary>
Public Overloads Sub LoadDataFromDto(ByVal dto As dtoUser)
    ' Accept is always True on this path, so right after the call the Original values match the
    ' loaded dto, before any edit is made.
    LoadDataFromDto(dto, True)
End Sub
''' <summary>
''' Every value goes through its property setter, so the setter rules apply to loaded data. An empty
''' string from the dto does not replace a Nothing field, equal values raise no event, and a Nothing
''' in the dto clears a field that had a value. The dto must not be Nothing, because its members are
''' read immediately.
''' </summary>
Public Overloads Sub LoadDataFromDto(ByVal dto As dtoUser, ByVal Accept As Boolean)
    ' StartDataLoad pairs with EndDataLoad below. There is no Try block, so an exception from
    ' reading a dto member or from a setter in between leaves EndDataLoad uncalled.
    StartDataLoad()
    ' m_Dto is set before anything else so that LoadDataInChildDtos, at the end, reads this dto's
    ' passwords rather than an older dto's.
    m_Dto = dto
    ' DtoGUID goes through its setter, which always stores, so after a load this object's key
    ' matches the dto even if it held another GUID before.
    DtoGUID = dto.DtoGUID
    ' IsDeleted is taken from the dto before any field is set.
    IsDeleted = dto.IsDeleted
    ' UserId goes through its setter like every other field. Loading a dto whose UserId is Nothing
    ' onto a user that has an id clears the id, and PkId with it.
    UserId = dto.UserId
    ' Worked string rule on load: with the field at "Ann", a dto with Nothing clears it and raises
    ' Name. With the field empty, a dto with "Ann" stores it. With the field at "Ann", a dto with
    ' "Ann" changes nothing.
    Name = dto.Name
    POS_Security_GP = dto.POS_Security_GP
    UserName = dto.UserName
    Email_TX = dto.Email_TX
    UserNum = dto.UserNum
    Store_ID = dto.Store_ID
    Locked_YN = dto.Locked_YN
    ' Dates from the dto go through the tick comparison, so a dto carrying the same instant leaves
    ' the field and its Kind untouched.
    Locked_DT = dto.Locked_DT
    Change_Dt = dto.Change_Dt
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    Warehouse_ID = dto.Warehouse_ID
    Bill_Breakdown_ID = dto.Bill_Breakdown_ID
    Use_Default_Starting_Cash_YN = dto.Use_Default_Starting_Cash_YN
    StoreLiveCloud_User_ID = dto.StoreLiveCloud_User_ID
    lblCustomDropdown1 = dto.lblCustomDropdown1
    lblCustomDropdown2 = dto.lblCustomDropdown2
    lblCustomDropdown3 = dto.lblCustomDropdown3
    lblCustomDropdown4 = dto.lblCustomDropdown4
    lblCustomDropdown5 = dto.lblCustomDropdown5
    lblCustomDropdown6 = dto.lblCustomDropdown6
    lblCustomDropdown7 = dto.lblCustomDropdown7
    lblCustomDropdown8 = dto.lblCustomDropdown8
    lblCustomText9 = dto.lblCustomText9
    lblCustomText10 = dto.lblCustomText10
    lblCustomDate11 = dto.lblCustomDate11
    lblCustomText12 = dto.lblCustomText12
    Card_No_TX = dto.Card_No_TX
    Accounting_Link_ID = dto.Accounting_Link_ID
    Last_Sync_DT = dto.Last_Sync_DT
    StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
    Email_Username_TX = dto.Email_Username_TX
    Server_Port_TX = dto.Server_Port_TX
    Server_URL_TX = dto.Server_URL_TX
    Use_SSL_YN = dto.Use_SSL_YN
    Email_Password_TX = dto.Email_Password_TX
    Web_User_ID = dto.Web_User_ID
    Email_From_Display_TX = dto.Email_From_Display_TX
    Email_From_Name_TX = dto.Email_From_Name_TX
    RemoteMobileOrCloudUser_YN = dto.RemoteMobileOrCloudUser_YN
    ChangePasswordOnLogin_YN = dto.ChangePasswordOnLogin_YN
    RequireLotTracking_YN = dto.RequireLotTracking_YN
    Lot_DT = dto.Lot_DT
    Daily_Lot_NR = dto.Daily_Lot_NR
    ' EndDataLoad closes the bracket opened by StartDataLoad before the baseline is accepted and
    ' the children merge.
    EndDataLoad()
    ' The baseline is accepted after EndDataLoad and before the passwords merge, so the Original
    ' values reflect this dto's user fields. With Accept False, the Original values keep whatever
    ' was accepted earlier.
    If Accept Then AcceptChanges()
    ' Passwords merge last, and they merge whether or not Accept is set.
    LoadDataInChildDtos()
End Sub

''' <summary>
''' This builds a fresh transfer object on every call and carries the inserted or changed state
''' alongside the field values.
''' </summary>
Public Overloads Function GetDto() As dtoUser
    ' Each call replaces m_Dto with a new dto. GetChildDtos below writes into this instance, so it
    ' must run after this line.
    m_Dto = New dtoUser
    ' The GUID goes out unchanged so that a returned dto can be matched back to this object by
    ' DtoGUID, the same key the UPCSearch list uses in its MergeDtos.
    m_Dto.DtoGUID = DtoGUID
    ' IsDeleted is copied whatever the other flags are, so an object that is both deleted and
    ' inserted sends IsDeleted and IsInserted together.
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence: an inserted object is flagged only as inserted and HasChanges
    ' is not set for it. An object that is neither inserted nor changed sets neither flag here.
    If Me.IsInserted Then
        m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
        ' This branch is reached only when IsInserted is False, so a dto flagged with HasChanges
        ' never comes from an inserted object.
        m_Dto.HasChanges = True
    End If
    ' Values are read through the properties. A user not yet given an id sends Nothing here, and a
    ' string the setters left as Nothing is sent as Nothing.
    m_Dto.UserId = UserId
    ' The string getters return their fields as is, so GetDto sends exactly what the setters or
    ' the field constructor stored, including "" wherever it was kept.
    m_Dto.Name = Name
    m_Dto.POS_Security_GP = POS_Security_GP
    m_Dto.UserName = UserName
    m_Dto.Email_TX = Email_TX
    m_Dto.UserNum = UserNum
    m_Dto.Store_ID = Store_ID
    m_Dto.Locked_YN = Locked_YN
    m_Dto.Locked_DT = Locked_DT
    m_Dto.Change_Dt = Change_Dt
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Warehouse_ID = Warehouse_ID
    m_Dto.Bill_Breakdown_ID = Bill_Breakdown_ID
    m_Dto.Use_Default_Starting_Cash_YN = Use_Default_Starting_Cash_YN
    m_Dto.StoreLiveCloud_User_ID = StoreLiveCloud_User_ID
    m_Dto.lblCustomDropdown1 = lblCustomDropdown1
    m_Dto.lblCustomDropdown2 = lblCustomDropdown2
    m_Dto.lblCustomDropdown3 = lblCustomDropdown3
    m_Dto.lblCustomDropdown4 = lblCustomDropdown4
    m_Dto.lblCustomDropdown5 = lblCustomDropdown5
    m_Dto.lblCustomDropdown6 = lblCustomDropdown6
    m_Dto.lblCustomDropdown7 = lblCustomDropdown7
    m_Dto.lblCustomDropdown8 = lblCustomDropdown8
    m_Dto.lblCustomText9 = lblCustomText9
    m_Dto.lblCustomText10 = lblCustomText10
    m_Dto.lblCustomDate11 = lblCustomDate11
    m_Dto.lblCustomText12 = lblCustomText12
    m_Dto.Card_No_TX = Card_No_TX
    m_Dto.Accounting_Link_ID = Accounting_Link_ID
    m_Dto.Last_Sync_DT = Last_Sync_DT
    m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT
    m_Dto.Email_Username_TX = Email_Username_TX
    m_Dto.Server_Port_TX = Server_Port_TX
    m_Dto.Server_URL_TX = Server_URL_TX
    m_Dto.Use_SSL_YN = Use_SSL_YN
    m_Dto.Email_Password_TX = Email_Password_TX
    m_Dto.Web_User_ID = Web_User_ID
    m_Dto.Email_From_Display_TX = Email_From_Display_TX
    m_Dto.Email_From_Name_TX = Email_From_Name_TX
    m_Dto.RemoteMobileOrCloudUser_YN = RemoteMobileOrCloudUser_YN
    m_Dto.ChangePasswordOnLogin_YN = ChangePasswordOnLogin_YN
    m_Dto.RequireLotTracking_YN = RequireLotTracking_YN
    m_Dto.Lot_DT = Lot_DT
    m_Dto.Daily_Lot_NR = Daily_Lot_NR
    ' Passwords are added last, into the dto created above.
    GetChildDtos()
    ' The returned dto is also held in m_Dto until the next GetDto or LoadDataFromDto replaces it.
    Return m_Dto
End Function
''' <summary>
''' This makes a detached copy of the scalar fields only; see the notes on the initializer below.
''' </summary>
Public Function GetClone() As User
    ' The clone is built through the property setters on a fresh object, so the setter rules apply
    ' to every value copied. A source field holding "" arrives as Nothing, because the new
    ' object's field is already empty and the setter sees no change. Worked example: a source with
    ' Email_TX = "" gives a clone with Email_TX = Nothing. The clone gets a new DtoGUID but keeps
    ' the same UserId, so PkId matches the source. UserPws is not copied; the clone keeps the
    ' collection its own constructor created. IsDeleted, ParentList, the Original values and the
    ' edit snapshot are not carried over either.
    Return New User With {.DtoGUID = Guid.NewGuid, .UserId = UserId, .Name = Name, .POS_Security_GP = POS_Security_GP, .UserName = UserName, .Email_TX = Email_TX, .UserNum = UserNum, .Store_ID = Store_ID, .Locked_YN = Locked_YN, .Locked_DT = Locked_DT, .Change_Dt = Change_Dt, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Warehouse_ID = Warehouse_ID, .Bill_Breakdown_ID = Bill_Breakdown_ID, .Use_Default_Starting_Cash_YN = Use_Default_Starting_Cash_YN, .StoreLiveCloud_User_ID = StoreLiveCloud_User_ID, .lblCustomDropdown1 = lblCustomDropdown1, .lblCustomDropdown2 = lblCustomDropdown2, .lblCustomDropdown3 = lblCustomDropdown3, .lblCustomDropdown4 = lblCustomDropdown4, .lblCustomDropdown5 = lblCustomDropdown5, .lblCustomDropdown6 = lblCustomDropdown6, .lblCustomDropdown7 = lblCustomDropdown7, .lblCustomDropdown8 = lblCustomDropdown8, .lblCustomText9 = lblCustomText9, .lblCustomText10 = lblCustomText10, .lblCustomDate11 = lblCustomDate11, .lblCustomText12 = lblCustomText12, .Card_No_TX = Card_No_TX, .Accounting_Link_ID = Accounting_Link_ID, .Last_Sync_DT = Last_Sync_DT, .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT, .Email_Username_TX = Email_Username_TX, .Server_Port_TX = Server_Port_TX, .Server_URL_TX = Server_URL_TX, .Use_SSL_YN = Use_SSL_YN, .Email_Password_TX = Email_Password_TX, .Web_User_ID = Web_User_ID, .Email_From_Display_TX = Email_From_Display_TX, .Email_From_Name_TX = Email_From_Name_TX, .RemoteMobileOrCloudUser_YN = RemoteMobileOrCloudUser_YN, .ChangePasswordOnLogin_YN = ChangePasswordOnLogin_YN, .RequireLotTracking_YN = RequireLotTracking_YN, .Lot_DT = Lot_DT, .Daily_Lot_NR = Daily_Lot_NR}
End Function
End Class
