' Holds one suspended-sale row as an editable business object that keeps three copies of every
' value: the current values, an edit-session snapshot (the Old fields) and the last accepted
' baseline (the Org fields). Values come in through the two constructors, through LoadDataFromDto,
' or through the property setters. Each setter assigns and raises NotifyPropertyChanged only when
' the new value really differs from the stored one. BeginEdit fills the snapshot, CancelEdit
' restores from it, and AcceptChanges copies the current values into the baseline that the
' Original* properties expose. GetDto builds a fresh dtoV_Sale_Suspend from the current values
' plus insert and change flags. GetClone makes a detached copy with a new DtoGUID, and ParentList
' lets a cancelled new object take itself out of its V_Sale_SuspendCollection.
Imports GalriVik
Imports PosCommon

''' <summary>
''' This object represents the properties and methods of a V_Sale_Suspend.
''' </summary>
Public Class V_Sale_Suspend
	Inherits BaseBizDataObject
	''' <summary>
	''' The Data transfer object. All transfer information for Save and get
	''' operations is put into this dto and consumed from this dto by the data portal.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the last dto this object touched: LoadDataFromDto sets it to the incoming dto, and
	''' every GetDto call replaces it with a newly built instance. It therefore reflects whichever
	''' of the two ran last, and no other code in the class reads the values back out of it.
	''' </summary>
	Private m_Dto As dtoV_Sale_Suspend
	''' <summary>
	''' Current values, one field per column; the public properties read and write these, while
	''' BeginEdit, CancelEdit and AcceptChanges copy them to and from the Old and Org sets directly,
	''' without going through the properties.
	''' </summary>
	Private m_Sale_ID As Nullable(of Decimal)
	Private m_Store_ID As Nullable(of Decimal)
	Private m_Reg_Num_NR As Nullable(of Decimal)
	Private m_User_ID As Nullable(of Decimal)
	Private m_POS_Sale_NR As Nullable(of Decimal)
	Private m_Trans_DT As Nullable(of DateTime)
	Private m_Sale_DT As Nullable(of DateTime)
	Private m_Void_YN As String
	Private m_Total_NR As Nullable(of Decimal)
	Private m_Trans_Complete_DT As Nullable(of DateTime)
	Private m_Trans_UID As String
	Private m_Creat_BY As String
	Private m_Creat_DT As Nullable(of DateTime)
	Private m_Mod_BY As String
	Private m_Mod_DT As Nullable(of DateTime)
	Private m_Activ_YN As String
	Private m_Invoice_ID As Nullable(of Decimal)
	Private m_Cust_Info_TX As String
	Private m_ItemNum As Nullable(of Decimal)
	Private m_Order_No As String
	Private m_ItemTotal As Nullable(of Decimal)
	Private m_SaleTotal As Nullable(of Decimal)
	Private m_Users_UserID As Nullable(of Decimal)
	Private m_Cust_ID As Nullable(of Decimal)
	Private m_Card_No_TX As String
	Private m_FullName As String
	Private m_Sale_Sts_CD As String
	Private m_Paid_DT As Nullable(of DateTime)
	Private m_StoreName As Nullable(of Decimal)
	Private m_ResumeSale_ID As Nullable(of Decimal)
	Private m_Store_Number_TX As String
	''' <summary>
	''' Edit-session snapshot used only by CancelEdit. BeginEdit writes it only when no edit is
	''' already open, so these fields keep the values from the start of the outermost edit, not from
	''' later nested BeginEdit calls.
	''' </summary>
	Private m_OldSale_ID As Nullable(of Decimal)
	Private m_OldStore_ID As Nullable(of Decimal)
	Private m_OldReg_Num_NR As Nullable(of Decimal)
	Private m_OldUser_ID As Nullable(of Decimal)
	Private m_OldPOS_Sale_NR As Nullable(of Decimal)
	Private m_OldTrans_DT As Nullable(of DateTime)
	Private m_OldSale_DT As Nullable(of DateTime)
	Private m_OldVoid_YN As String
	Private m_OldTotal_NR As Nullable(of Decimal)
	Private m_OldTrans_Complete_DT As Nullable(of DateTime)
	Private m_OldTrans_UID As String
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As Nullable(of DateTime)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As Nullable(of DateTime)
	Private m_OldActiv_YN As String
	Private m_OldInvoice_ID As Nullable(of Decimal)
	Private m_OldCust_Info_TX As String
	Private m_OldItemNum As Nullable(of Decimal)
	Private m_OldOrder_No As String
	Private m_OldItemTotal As Nullable(of Decimal)
	Private m_OldSaleTotal As Nullable(of Decimal)
	Private m_OldUsers_UserID As Nullable(of Decimal)
	Private m_OldCust_ID As Nullable(of Decimal)
	Private m_OldCard_No_TX As String
	Private m_OldFullName As String
	Private m_OldSale_Sts_CD As String
	Private m_OldPaid_DT As Nullable(of DateTime)
	Private m_OldStoreName As Nullable(of Decimal)
	Private m_OldResumeSale_ID As Nullable(of Decimal)
	Private m_OldStore_Number_TX As String
	''' <summary>
	''' Keep track of the original Sale_ID value
	''' </summary>
	Private m_OrgSale_ID As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Store_ID value
	''' </summary>
	Private m_OrgStore_ID As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Reg_Num_NR value
	''' </summary>
	Private m_OrgReg_Num_NR As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original User_ID value
	''' </summary>
	Private m_OrgUser_ID As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original POS_Sale_NR value
	''' </summary>
	Private m_OrgPOS_Sale_NR As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Trans_DT value
	''' </summary>
	Private m_OrgTrans_DT As Nullable(of DateTime)
	''' <summary>
	''' Keep track of the original Sale_DT value
	''' </summary>
	Private m_OrgSale_DT As Nullable(of DateTime)
	''' <summary>
	''' Keep track of the original Void_YN value
	''' </summary>
	Private m_OrgVoid_YN As String
	''' <summary>
	''' Keep track of the original Total_NR value
	''' </summary>
	Private m_OrgTotal_NR As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Trans_Complete_DT value
	''' </summary>
	Private m_OrgTrans_Complete_DT As Nullable(of DateTime)
	''' <summary>
	''' Keep track of the original Trans_UID value
	''' </summary>
	Private m_OrgTrans_UID As String
	''' <summary>
	''' Keep track of the original Creat_BY value
	''' </summary>
	Private m_OrgCreat_BY As String
	''' <summary>
	''' Keep track of the original Creat_DT value
	''' </summary>
	Private m_OrgCreat_DT As Nullable(of DateTime)
	''' <summary>
	''' Keep track of the original Mod_BY value
	''' </summary>
	Private m_OrgMod_BY As String
	''' <summary>
	''' Keep track of the original Mod_DT value
	''' </summary>
	Private m_OrgMod_DT As Nullable(of DateTime)
	''' <summary>
	''' Keep track of the original Activ_YN value
	''' </summary>
	Private m_OrgActiv_YN As String
	''' <summary>
	''' Keep track of the original Invoice_ID value
	''' </summary>
	Private m_OrgInvoice_ID As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Cust_Info_TX value
	''' </summary>
	Private m_OrgCust_Info_TX As String
	''' <summary>
	''' Keep track of the original ItemNum value
	''' </summary>
	Private m_OrgItemNum As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Order_No value
	''' </summary>
	Private m_OrgOrder_No As String
	''' <summary>
	''' Keep track of the original ItemTotal value
	''' </summary>
	Private m_OrgItemTotal As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original SaleTotal value
	''' </summary>
	Private m_OrgSaleTotal As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Users_UserID value
	''' </summary>
	Private m_OrgUsers_UserID As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Cust_ID value
	''' </summary>
	Private m_OrgCust_ID As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Card_No_TX value
	''' </summary>
	Private m_OrgCard_No_TX As String
	''' <summary>
	''' Keep track of the original FullName value
	''' </summary>
	Private m_OrgFullName As String
	''' <summary>
	''' Keep track of the original Sale_Sts_CD value
	''' </summary>
	Private m_OrgSale_Sts_CD As String
	''' <summary>
	''' Keep track of the original Paid_DT value
	''' </summary>
	Private m_OrgPaid_DT As Nullable(of DateTime)
	''' <summary>
	''' Keep track of the original StoreName value
	''' </summary>
	Private m_OrgStoreName As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original ResumeSale_ID value
	''' </summary>
	Private m_OrgResumeSale_ID As Nullable(of Decimal)
	''' <summary>
	''' Keep track of the original Store_Number_TX value
	''' </summary>
	Private m_OrgStore_Number_TX As String
	
	''' <summary>
	''' A reference to the Parent collection object
	''' </summary>
	Friend m_ParentList As V_Sale_SuspendCollection


	''' <summary>
	''' This constructor will initialize the object as a new object.
	''' </summary>
	Public Sub New()
		MyBase.New()
		
		' Runs after the base constructor; the value-taking constructor below does not call
		' LoadNew, so objects built that way skip whatever LoadNew prepares.
		Me.LoadNew()
	End Sub

	''' <summary>
	''' This constructor will initialize the object with values
	''' </summary>
	Public Sub New(ByVal nSale_ID As Nullable(of Decimal), ByVal nStore_ID As Nullable(of Decimal), ByVal nReg_Num_NR As Nullable(of Decimal), ByVal nUser_ID As Nullable(of Decimal), ByVal nPOS_Sale_NR As Nullable(of Decimal), ByVal nTrans_DT As Nullable(of DateTime), ByVal nSale_DT As Nullable(of DateTime), ByVal nVoid_YN As String, ByVal nTotal_NR As Nullable(of Decimal), ByVal nTrans_Complete_DT As Nullable(of DateTime), ByVal nTrans_UID As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(of DateTime), ByVal nActiv_YN As String, ByVal nInvoice_ID As Nullable(of Decimal), ByVal nCust_Info_TX As String, ByVal nItemNum As Nullable(of Decimal), ByVal nOrder_No As String, ByVal nItemTotal As Nullable(of Decimal), ByVal nSaleTotal As Nullable(of Decimal), ByVal nUsers_UserID As Nullable(of Decimal), ByVal nCust_ID As Nullable(of Decimal), ByVal nCard_No_TX As String, ByVal nFullName As String, ByVal nSale_Sts_CD As String, ByVal nPaid_DT As Nullable(of DateTime), ByVal nStoreName As Nullable(of Decimal), ByVal nResumeSale_ID As Nullable(of Decimal), ByVal nStore_Number_TX As String)
		' Unlike the parameterless constructor, this one does not call LoadNew after the base
		' constructor.
		MyBase.New()
		
		' Fields are written directly rather than through the properties, so no change
		' notifications fire and the null-or-equal checks are skipped; Nothing and empty strings
		' are stored exactly as passed. The Org fields are not set, so every Original* property
		' returns Nothing until AcceptChanges runs.
		m_Sale_ID = nSale_ID
		m_Store_ID = nStore_ID
		m_Reg_Num_NR = nReg_Num_NR
		m_User_ID = nUser_ID
		m_POS_Sale_NR = nPOS_Sale_NR
		m_Trans_DT = nTrans_DT
		m_Sale_DT = nSale_DT
		m_Void_YN = nVoid_YN
		m_Total_NR = nTotal_NR
		m_Trans_Complete_DT = nTrans_Complete_DT
		m_Trans_UID = nTrans_UID
		m_Creat_BY = nCreat_BY
		m_Creat_DT = nCreat_DT
		m_Mod_BY = nMod_BY
		m_Mod_DT = nMod_DT
		m_Activ_YN = nActiv_YN
		m_Invoice_ID = nInvoice_ID
		m_Cust_Info_TX = nCust_Info_TX
		m_ItemNum = nItemNum
		m_Order_No = nOrder_No
		m_ItemTotal = nItemTotal
		m_SaleTotal = nSaleTotal
		m_Users_UserID = nUsers_UserID
		m_Cust_ID = nCust_ID
		m_Card_No_TX = nCard_No_TX
		m_FullName = nFullName
		m_Sale_Sts_CD = nSale_Sts_CD
		m_Paid_DT = nPaid_DT
		m_StoreName = nStoreName
		m_ResumeSale_ID = nResumeSale_ID
		m_Store_Number_TX = nStore_Number_TX
	End Sub

	''' <summary>
	''' Returns a reference to the parent collection object
	''' </summary>
	Public Property ParentList() As V_Sale_SuspendCollection
		Get
			Return m_ParentList
		End Get
		Set
			' Setting this only records the link; it does not add the object to the collection.
			' CancelEdit uses the link to remove a new object from that collection.
			m_ParentList = Value
			
		End Set
	End Property

	''' <summary>
	''' Makes the current values the new baseline by copying each current field into its Org
	''' counterpart, which the Original* properties then return. The copies bypass the setters, so
	''' no notifications fire. m_Editing is not changed here, so an edit begun earlier stays open,
	''' and a later CancelEdit still restores the Old snapshot rather than these accepted values.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		'This is called by child update objects after they	
		'have	completed the update steps for the object collection
		m_OrgSale_ID = m_Sale_ID
		m_OrgStore_ID = m_Store_ID
		m_OrgReg_Num_NR = m_Reg_Num_NR
		m_OrgUser_ID = m_User_ID
		m_OrgPOS_Sale_NR = m_POS_Sale_NR
		m_OrgTrans_DT = m_Trans_DT
		m_OrgSale_DT = m_Sale_DT
		m_OrgVoid_YN = m_Void_YN
		m_OrgTotal_NR = m_Total_NR
		m_OrgTrans_Complete_DT = m_Trans_Complete_DT
		m_OrgTrans_UID = m_Trans_UID
		m_OrgCreat_BY = m_Creat_BY
		m_OrgCreat_DT = m_Creat_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgActiv_YN = m_Activ_YN
		m_OrgInvoice_ID = m_Invoice_ID
		m_OrgCust_Info_TX = m_Cust_Info_TX
		m_OrgItemNum = m_ItemNum
		m_OrgOrder_No = m_Order_No
		m_OrgItemTotal = m_ItemTotal
		m_OrgSaleTotal = m_SaleTotal
		m_OrgUsers_UserID = m_Users_UserID
		m_OrgCust_ID = m_Cust_ID
		m_OrgCard_No_TX = m_Card_No_TX
		m_OrgFullName = m_FullName
		m_OrgSale_Sts_CD = m_Sale_Sts_CD
		m_OrgPaid_DT = m_Paid_DT
		m_OrgStoreName = m_StoreName
		m_OrgResumeSale_ID = m_ResumeSale_ID
		m_OrgStore_Number_TX = m_Store_Number_TX
		' The base call comes only after every Org field holds the new baseline, so whatever the
		' base class does next already sees the accepted values.
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' Takes the snapshot only when no edit is in progress. For example, with Total_NR at 10,
	''' calling BeginEdit, setting 12, calling BeginEdit again, setting 15 and then calling
	''' CancelEdit puts Total_NR back to 10, not 12.
	''' </summary>
	Public Overrides Sub BeginEdit()
		'Save the original values, in case CancelChanges
		'is called.
		If Not m_Editing Then
			m_OldSale_ID = m_Sale_ID
			m_OldStore_ID = m_Store_ID
			m_OldReg_Num_NR = m_Reg_Num_NR
			m_OldUser_ID = m_User_ID
			m_OldPOS_Sale_NR = m_POS_Sale_NR
			m_OldTrans_DT = m_Trans_DT
			m_OldSale_DT = m_Sale_DT
			m_OldVoid_YN = m_Void_YN
			m_OldTotal_NR = m_Total_NR
			m_OldTrans_Complete_DT = m_Trans_Complete_DT
			m_OldTrans_UID = m_Trans_UID
			m_OldCreat_BY = m_Creat_BY
			m_OldCreat_DT = m_Creat_DT
			m_OldMod_BY = m_Mod_BY
			m_OldMod_DT = m_Mod_DT
			m_OldActiv_YN = m_Activ_YN
			m_OldInvoice_ID = m_Invoice_ID
			m_OldCust_Info_TX = m_Cust_Info_TX
			m_OldItemNum = m_ItemNum
			m_OldOrder_No = m_Order_No
			m_OldItemTotal = m_ItemTotal
			m_OldSaleTotal = m_SaleTotal
			m_OldUsers_UserID = m_Users_UserID
			m_OldCust_ID = m_Cust_ID
			m_OldCard_No_TX = m_Card_No_TX
			m_OldFullName = m_FullName
			m_OldSale_Sts_CD = m_Sale_Sts_CD
			m_OldPaid_DT = m_Paid_DT
			m_OldStoreName = m_StoreName
			m_OldResumeSale_ID = m_ResumeSale_ID
			m_OldStore_Number_TX = m_Store_Number_TX
		End If
		
		' Set after the guarded snapshot so the check above sees the state from before this call;
		' within this class only CancelEdit clears it again.
		m_Editing = True
		
	End Sub

	''' <summary>
	''' Restores the Old snapshot only while an edit is open; a CancelEdit without a preceding
	''' BeginEdit leaves the current values alone. The restore writes the fields directly, so this
	''' code raises no NotifyPropertyChanged for the rolled-back properties.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Sale_ID = m_OldSale_ID
			m_Store_ID = m_OldStore_ID
			m_Reg_Num_NR = m_OldReg_Num_NR
			m_User_ID = m_OldUser_ID
			m_POS_Sale_NR = m_OldPOS_Sale_NR
			m_Trans_DT = m_OldTrans_DT
			m_Sale_DT = m_OldSale_DT
			m_Void_YN = m_OldVoid_YN
			m_Total_NR = m_OldTotal_NR
			m_Trans_Complete_DT = m_OldTrans_Complete_DT
			m_Trans_UID = m_OldTrans_UID
			m_Creat_BY = m_OldCreat_BY
			m_Creat_DT = m_OldCreat_DT
			m_Mod_BY = m_OldMod_BY
			m_Mod_DT = m_OldMod_DT
			m_Activ_YN = m_OldActiv_YN
			m_Invoice_ID = m_OldInvoice_ID
			m_Cust_Info_TX = m_OldCust_Info_TX
			m_ItemNum = m_OldItemNum
			m_Order_No = m_OldOrder_No
			m_ItemTotal = m_OldItemTotal
			m_SaleTotal = m_OldSaleTotal
			m_Users_UserID = m_OldUsers_UserID
			m_Cust_ID = m_OldCust_ID
			m_Card_No_TX = m_OldCard_No_TX
			m_FullName = m_OldFullName
			m_Sale_Sts_CD = m_OldSale_Sts_CD
			m_Paid_DT = m_OldPaid_DT
			m_StoreName = m_OldStoreName
			m_ResumeSale_ID = m_OldResumeSale_ID
			m_Store_Number_TX = m_OldStore_Number_TX
		End If
		' If this is a new object that has been canceled before anything was set then
		' remove it from the parent list
		If m_NewObject And Not m_ParentList Is Nothing Then
			' The check looks at m_NewObject and the presence of a parent list, not at m_Editing
			' or at which values were set. A new object that has a parent list is therefore
			' removed on any CancelEdit call.
			m_ParentList.Remove(Me)
		End If
		' Cleared in every case, so the next BeginEdit takes a fresh snapshot from the values as
		' they stand then.
		m_Editing = False
		
	End Sub

	''' <summary>
	''' Plain identity property with no change check and no notification. LoadDataFromDto copies it
	''' from the dto, GetDto writes it back, and GetClone gives each copy a newly generated Guid.
	''' </summary>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set
			m_DtoGUID = Value
			
		End Set
	End Property
	''' <summary>
	''' Nullable(Of Decimal) is a value type, so both getter branches hand back a copy of the field;
	''' a caller cannot change the stored value through the result. This value is also what PkId
	''' returns.
	''' </summary>
	Public Property Sale_ID() As Nullable(of Decimal)
		Get
			If m_Sale_ID Is Nothing Then
				Return m_Sale_ID
			Else
				Return New Nullable(of Decimal)(m_Sale_ID.Value)
			End If
		End Get
		Set
			' Treats the value as changed in three cases: Nothing replaced by a value, a value
			' replaced by Nothing, or two values that differ under Equals. Nothing replaced by
			' Nothing falls through all three, so the field and its listeners are left alone.
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Sale_ID Is Nothing Then
				isDirty = True
			ElseIf m_Sale_ID IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Sale_ID IsNot Nothing AndAlso Not Value.Equals(m_Sale_ID) Then
				isDirty = True
			End if
				
			' The assignment and the notification happen together and only on a real change, so
			' assigning the value already stored raises no NotifyPropertyChanged and does not
			' overwrite the field.
			If isDirty Then
				m_Sale_ID = Value
				NotifyPropertyChanged("Sale_ID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Uses the same nullable change check as Sale_ID. For example, if the field holds 3, setting 3
	''' does nothing, while setting Nothing clears the field and raises the notification for
	''' Store_ID.
	''' </summary>
	Public Property Store_ID() As Nullable(of Decimal)
		Get
			If m_Store_ID Is Nothing Then
				Return m_Store_ID
			Else
				Return New Nullable(of Decimal)(m_Store_ID.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Store_ID Is Nothing Then
				isDirty = True
			ElseIf m_Store_ID IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Store_ID IsNot Nothing AndAlso Not Value.Equals(m_Store_ID) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Equals on Decimal compares numeric value, not scale. If the field holds 5.0 and 5.00 is
	''' assigned, no change is detected, and the field keeps 5.0 with its original scale.
	''' </summary>
	Public Property Reg_Num_NR() As Nullable(of Decimal)
		Get
			If m_Reg_Num_NR Is Nothing Then
				Return m_Reg_Num_NR
			Else
				Return New Nullable(of Decimal)(m_Reg_Num_NR.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Reg_Num_NR Is Nothing Then
				isDirty = True
			ElseIf m_Reg_Num_NR IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Reg_Num_NR IsNot Nothing AndAlso Not Value.Equals(m_Reg_Num_NR) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Reg_Num_NR = Value
				NotifyPropertyChanged("Reg_Num_NR")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Stored independently of Users_UserID; nothing in this class copies one into the other or
	''' checks that they agree.
	''' </summary>
	Public Property User_ID() As Nullable(of Decimal)
		Get
			If m_User_ID Is Nothing Then
				Return m_User_ID
			Else
				Return New Nullable(of Decimal)(m_User_ID.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_User_ID Is Nothing Then
				isDirty = True
			ElseIf m_User_ID IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_User_ID IsNot Nothing AndAlso Not Value.Equals(m_User_ID) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_User_ID = Value
				NotifyPropertyChanged("User_ID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable change check as the other numeric properties: only a switch between Nothing
	''' and a value, or a different number, updates the field and notifies.
	''' </summary>
	Public Property POS_Sale_NR() As Nullable(of Decimal)
		Get
			If m_POS_Sale_NR Is Nothing Then
				Return m_POS_Sale_NR
			Else
				Return New Nullable(of Decimal)(m_POS_Sale_NR.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_POS_Sale_NR Is Nothing Then
				isDirty = True
			ElseIf m_POS_Sale_NR IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_POS_Sale_NR IsNot Nothing AndAlso Not Value.Equals(m_POS_Sale_NR) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_POS_Sale_NR = Value
				NotifyPropertyChanged("POS_Sale_NR")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' DateTime.Equals compares ticks only, so assigning a value with the same ticks but a
	''' different Kind counts as no change, and the stored value keeps its original Kind.
	''' </summary>
	Public Property Trans_DT() As Nullable(of DateTime)
		Get
			If m_Trans_DT Is Nothing Then
				Return m_Trans_DT
			Else
				Return New Nullable(of DateTime)(m_Trans_DT.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Trans_DT Is Nothing Then
				isDirty = True
			ElseIf m_Trans_DT IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Trans_DT IsNot Nothing AndAlso Not Value.Equals(m_Trans_DT) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Trans_DT = Value
				NotifyPropertyChanged("Trans_DT")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same tick-based comparison as Trans_DT, so only a different instant, or a switch between
	''' Nothing and a value, updates the field.
	''' </summary>
	Public Property Sale_DT() As Nullable(of DateTime)
		Get
			If m_Sale_DT Is Nothing Then
				Return m_Sale_DT
			Else
				Return New Nullable(of DateTime)(m_Sale_DT.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Sale_DT Is Nothing Then
				isDirty = True
			ElseIf m_Sale_DT IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Sale_DT IsNot Nothing AndAlso Not Value.Equals(m_Sale_DT) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' String properties return the stored reference unchanged, so Nothing and an empty string both
	''' come back as they were stored.
	''' </summary>
	Public Property Void_YN() As String
		Get
			Return m_Void_YN
		End Get
		Set
			' Nothing and an empty string are treated as the same state. Assigning an empty string
			' over Nothing, or Nothing over an empty string, changes nothing, so the field keeps
			' whichever of the two it already held. Only a change between empty-or-Nothing and
			' real text, or between two different texts, counts as a change.
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Void_YN) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Void_YN) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Void_YN) AndAlso Not Value.Equals(m_Void_YN) Then
				' String.Equals here is ordinal and case-sensitive, so a value that differs only
				' in letter case, or only in trailing spaces, counts as a change and is stored.
				isDirty = True
			End If
				
			If isDirty Then
				m_Void_YN = Value
				NotifyPropertyChanged("Void_YN")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Example: with 10.5 stored, assigning 10.50 is equal by value, so no notification is raised
	''' and 10.5 stays. Assigning 10.51 stores the new value and notifies Total_NR.
	''' </summary>
	Public Property Total_NR() As Nullable(of Decimal)
		Get
			If m_Total_NR Is Nothing Then
				Return m_Total_NR
			Else
				Return New Nullable(of Decimal)(m_Total_NR.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Total_NR Is Nothing Then
				isDirty = True
			ElseIf m_Total_NR IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Total_NR IsNot Nothing AndAlso Not Value.Equals(m_Total_NR) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Total_NR = Value
				NotifyPropertyChanged("Total_NR")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable DateTime check as Trans_DT; Nothing means the value is absent, and clearing it
	''' to Nothing is reported as a change.
	''' </summary>
	Public Property Trans_Complete_DT() As Nullable(of DateTime)
		Get
			If m_Trans_Complete_DT Is Nothing Then
				Return m_Trans_Complete_DT
			Else
				Return New Nullable(of DateTime)(m_Trans_Complete_DT.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Trans_Complete_DT Is Nothing Then
				isDirty = True
			ElseIf m_Trans_Complete_DT IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Trans_Complete_DT IsNot Nothing AndAlso Not Value.Equals(m_Trans_Complete_DT) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Trans_Complete_DT = Value
				NotifyPropertyChanged("Trans_Complete_DT")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Only Nothing and "" count as empty; a string of spaces is real text, so replacing "" with "
	''' " is stored and notified.
	''' </summary>
	Public Property Trans_UID() As String
		Get
			Return m_Trans_UID
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Trans_UID) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Trans_UID) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Trans_UID) AndAlso Not Value.Equals(m_Trans_UID) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Trans_UID = Value
				NotifyPropertyChanged("Trans_UID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' LoadDataFromDto also goes through this setter, so a dto carrying an empty string does not
	''' replace a stored Nothing.
	''' </summary>
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Creat_BY) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Creat_BY) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same tick-only DateTime comparison as Trans_DT.
	''' </summary>
	Public Property Creat_DT() As Nullable(of DateTime)
		Get
			If m_Creat_DT Is Nothing Then
				Return m_Creat_DT
			Else
				Return New Nullable(of DateTime)(m_Creat_DT.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Creat_DT Is Nothing Then
				isDirty = True
			ElseIf m_Creat_DT IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not Value.Equals(m_Creat_DT) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN: empty and Nothing are one state, and other texts are compared
	''' case-sensitively.
	''' </summary>
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Mod_BY) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Mod_BY) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same tick-only DateTime comparison as Trans_DT.
	''' </summary>
	Public Property Mod_DT() As Nullable(of DateTime)
		Get
			If m_Mod_DT Is Nothing Then
				Return m_Mod_DT
			Else
				Return New Nullable(of DateTime)(m_Mod_DT.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Mod_DT Is Nothing Then
				isDirty = True
			ElseIf m_Mod_DT IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not Value.Equals(m_Mod_DT) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN, so assigning a value that differs only in case from the stored
	''' one is treated as a change.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Activ_YN) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Activ_YN) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable Decimal check as Sale_ID; scale-only differences such as 7 versus 7.0 are not
	''' changes.
	''' </summary>
	Public Property Invoice_ID() As Nullable(of Decimal)
		Get
			If m_Invoice_ID Is Nothing Then
				Return m_Invoice_ID
			Else
				Return New Nullable(of Decimal)(m_Invoice_ID.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Invoice_ID Is Nothing Then
				isDirty = True
			ElseIf m_Invoice_ID IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Invoice_ID IsNot Nothing AndAlso Not Value.Equals(m_Invoice_ID) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Invoice_ID = Value
				NotifyPropertyChanged("Invoice_ID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN.
	''' </summary>
	Public Property Cust_Info_TX() As String
		Get
			Return m_Cust_Info_TX
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Cust_Info_TX) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Cust_Info_TX) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Info_TX) AndAlso Not Value.Equals(m_Cust_Info_TX) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Cust_Info_TX = Value
				NotifyPropertyChanged("Cust_Info_TX")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable Decimal check as Sale_ID.
	''' </summary>
	Public Property ItemNum() As Nullable(of Decimal)
		Get
			If m_ItemNum Is Nothing Then
				Return m_ItemNum
			Else
				Return New Nullable(of Decimal)(m_ItemNum.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_ItemNum Is Nothing Then
				isDirty = True
			ElseIf m_ItemNum IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_ItemNum IsNot Nothing AndAlso Not Value.Equals(m_ItemNum) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_ItemNum = Value
				NotifyPropertyChanged("ItemNum")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN; this value is kept as text, so "007" and "7" are different
	''' values.
	''' </summary>
	Public Property Order_No() As String
		Get
			Return m_Order_No
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Order_No) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Order_No) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Order_No) AndAlso Not Value.Equals(m_Order_No) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Order_No = Value
				NotifyPropertyChanged("Order_No")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Held separately from SaleTotal and Total_NR; nothing in this class computes one from the
	''' others or checks that they agree.
	''' </summary>
	Public Property ItemTotal() As Nullable(of Decimal)
		Get
			If m_ItemTotal Is Nothing Then
				Return m_ItemTotal
			Else
				Return New Nullable(of Decimal)(m_ItemTotal.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_ItemTotal Is Nothing Then
				isDirty = True
			ElseIf m_ItemTotal IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_ItemTotal IsNot Nothing AndAlso Not Value.Equals(m_ItemTotal) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_ItemTotal = Value
				NotifyPropertyChanged("ItemTotal")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable Decimal check as Sale_ID.
	''' </summary>
	Public Property SaleTotal() As Nullable(of Decimal)
		Get
			If m_SaleTotal Is Nothing Then
				Return m_SaleTotal
			Else
				Return New Nullable(of Decimal)(m_SaleTotal.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_SaleTotal Is Nothing Then
				isDirty = True
			ElseIf m_SaleTotal IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_SaleTotal IsNot Nothing AndAlso Not Value.Equals(m_SaleTotal) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_SaleTotal = Value
				NotifyPropertyChanged("SaleTotal")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable Decimal check as Sale_ID; see User_ID for how the two are kept apart.
	''' </summary>
	Public Property Users_UserID() As Nullable(of Decimal)
		Get
			If m_Users_UserID Is Nothing Then
				Return m_Users_UserID
			Else
				Return New Nullable(of Decimal)(m_Users_UserID.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Users_UserID Is Nothing Then
				isDirty = True
			ElseIf m_Users_UserID IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Users_UserID IsNot Nothing AndAlso Not Value.Equals(m_Users_UserID) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Users_UserID = Value
				NotifyPropertyChanged("Users_UserID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable Decimal check as Sale_ID.
	''' </summary>
	Public Property Cust_ID() As Nullable(of Decimal)
		Get
			If m_Cust_ID Is Nothing Then
				Return m_Cust_ID
			Else
				Return New Nullable(of Decimal)(m_Cust_ID.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Cust_ID Is Nothing Then
				isDirty = True
			ElseIf m_Cust_ID IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Cust_ID IsNot Nothing AndAlso Not Value.Equals(m_Cust_ID) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Cust_ID = Value
				NotifyPropertyChanged("Cust_ID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN; the value is stored and returned exactly as given, with no
	''' masking or trimming in this class.
	''' </summary>
	Public Property Card_No_TX() As String
		Get
			Return m_Card_No_TX
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Card_No_TX) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Card_No_TX) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Card_No_TX) AndAlso Not Value.Equals(m_Card_No_TX) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Card_No_TX = Value
				NotifyPropertyChanged("Card_No_TX")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN.
	''' </summary>
	Public Property FullName() As String
		Get
			Return m_FullName
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_FullName) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_FullName) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso Not Value.Equals(m_FullName) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_FullName = Value
				NotifyPropertyChanged("FullName")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN; the class does not check which codes are allowed.
	''' </summary>
	Public Property Sale_Sts_CD() As String
		Get
			Return m_Sale_Sts_CD
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Sale_Sts_CD) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Sale_Sts_CD) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sale_Sts_CD) AndAlso Not Value.Equals(m_Sale_Sts_CD) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Sale_Sts_CD = Value
				NotifyPropertyChanged("Sale_Sts_CD")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same tick-only DateTime comparison as Trans_DT.
	''' </summary>
	Public Property Paid_DT() As Nullable(of DateTime)
		Get
			If m_Paid_DT Is Nothing Then
				Return m_Paid_DT
			Else
				Return New Nullable(of DateTime)(m_Paid_DT.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_Paid_DT Is Nothing Then
				isDirty = True
			ElseIf m_Paid_DT IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_Paid_DT IsNot Nothing AndAlso Not Value.Equals(m_Paid_DT) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_Paid_DT = Value
				NotifyPropertyChanged("Paid_DT")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Declared as a nullable Decimal, so it uses the numeric change check rather than the string
	''' one.
	''' </summary>
	Public Property StoreName() As Nullable(of Decimal)
		Get
			If m_StoreName Is Nothing Then
				Return m_StoreName
			Else
				Return New Nullable(of Decimal)(m_StoreName.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_StoreName Is Nothing Then
				isDirty = True
			ElseIf m_StoreName IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_StoreName IsNot Nothing AndAlso Not Value.Equals(m_StoreName) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_StoreName = Value
				NotifyPropertyChanged("StoreName")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same nullable Decimal check as Sale_ID.
	''' </summary>
	Public Property ResumeSale_ID() As Nullable(of Decimal)
		Get
			If m_ResumeSale_ID Is Nothing Then
				Return m_ResumeSale_ID
			Else
				Return New Nullable(of Decimal)(m_ResumeSale_ID.Value)
			End If
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Value IsNot Nothing And m_ResumeSale_ID Is Nothing Then
				isDirty = True
			ElseIf m_ResumeSale_ID IsNot Nothing And Value Is Nothing Then
				isDirty = True
			ElseIf Value IsNot Nothing AndAlso m_ResumeSale_ID IsNot Nothing AndAlso Not Value.Equals(m_ResumeSale_ID) Then
				isDirty = True
			End if
				
			If isDirty Then
				m_ResumeSale_ID = Value
				NotifyPropertyChanged("ResumeSale_ID")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' Same string rule as Void_YN; being text, "01" and "1" count as different values.
	''' </summary>
	Public Property Store_Number_TX() As String
		Get
			Return m_Store_Number_TX
		End Get
		Set
			Dim isDirty As Boolean = False
			' Make the IsDirty check only on primitive types
			If Not String.IsNullOrEmpty(Value) and String.IsNullOrEmpty(m_Store_Number_TX) Then
				isDirty = True
			ElseIf not String.IsNullOrEmpty(m_Store_Number_TX) and String.IsNullOrEmpty(Value) Then
				isDirty = True
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Number_TX) AndAlso Not Value.Equals(m_Store_Number_TX) Then
				isDirty = True
			End If
				
			If isDirty Then
				m_Store_Number_TX = Value
				NotifyPropertyChanged("Store_Number_TX")
				
			End If
			
		End Set
	End Property

	''' <summary>
	''' The Original* properties return the baseline from the last AcceptChanges, not the edit
	''' snapshot. On an object made by the value constructor or GetClone, they return Nothing until
	''' AcceptChanges runs.
	''' </summary>
	Public ReadOnly Property OriginalSale_ID() As Nullable(of Decimal)
		Get
			Return m_OrgSale_ID
		End Get
	End Property
	Public ReadOnly Property OriginalStore_ID() As Nullable(of Decimal)
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	Public ReadOnly Property OriginalReg_Num_NR() As Nullable(of Decimal)
		Get
			Return m_OrgReg_Num_NR
		End Get
	End Property
	Public ReadOnly Property OriginalUser_ID() As Nullable(of Decimal)
		Get
			Return m_OrgUser_ID
		End Get
	End Property
	Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(of Decimal)
		Get
			Return m_OrgPOS_Sale_NR
		End Get
	End Property
	Public ReadOnly Property OriginalTrans_DT() As Nullable(of DateTime)
		Get
			Return m_OrgTrans_DT
		End Get
	End Property
	Public ReadOnly Property OriginalSale_DT() As Nullable(of DateTime)
		Get
			Return m_OrgSale_DT
		End Get
	End Property
	Public ReadOnly Property OriginalVoid_YN() As String
		Get
			Return m_OrgVoid_YN
		End Get
	End Property
	Public ReadOnly Property OriginalTotal_NR() As Nullable(of Decimal)
		Get
			Return m_OrgTotal_NR
		End Get
	End Property
	Public ReadOnly Property OriginalTrans_Complete_DT() As Nullable(of DateTime)
		Get
			Return m_OrgTrans_Complete_DT
		End Get
	End Property
	Public ReadOnly Property OriginalTrans_UID() As String
		Get
			Return m_OrgTrans_UID
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As Nullable(of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As Nullable(of DateTime)
		Get
			Return m_OrgMod_DT
		End Get
	End Property
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property
	Public ReadOnly Property OriginalInvoice_ID() As Nullable(of Decimal)
		Get
			Return m_OrgInvoice_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCust_Info_TX() As String
		Get
			Return m_OrgCust_Info_TX
		End Get
	End Property
	Public ReadOnly Property OriginalItemNum() As Nullable(of Decimal)
		Get
			Return m_OrgItemNum
		End Get
	End Property
	Public ReadOnly Property OriginalOrder_No() As String
		Get
			Return m_OrgOrder_No
		End Get
	End Property
	Public ReadOnly Property OriginalItemTotal() As Nullable(of Decimal)
		Get
			Return m_OrgItemTotal
		End Get
	End Property
	Public ReadOnly Property OriginalSaleTotal() As Nullable(of Decimal)
		Get
			Return m_OrgSaleTotal
		End Get
	End Property
	Public ReadOnly Property OriginalUsers_UserID() As Nullable(of Decimal)
		Get
			Return m_OrgUsers_UserID
		End Get
	End Property
	Public ReadOnly Property OriginalCust_ID() As Nullable(of Decimal)
		Get
			Return m_OrgCust_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCard_No_TX() As String
		Get
			Return m_OrgCard_No_TX
		End Get
	End Property
	Public ReadOnly Property OriginalFullName() As String
		Get
			Return m_OrgFullName
		End Get
	End Property
	Public ReadOnly Property OriginalSale_Sts_CD() As String
		Get
			Return m_OrgSale_Sts_CD
		End Get
	End Property
	Public ReadOnly Property OriginalPaid_DT() As Nullable(of DateTime)
		Get
			Return m_OrgPaid_DT
		End Get
	End Property
	Public ReadOnly Property OriginalStoreName() As Nullable(of Decimal)
		Get
			Return m_OrgStoreName
		End Get
	End Property
	Public ReadOnly Property OriginalResumeSale_ID() As Nullable(of Decimal)
		Get
			Return m_OrgResumeSale_ID
		End Get
	End Property
	''' <summary>
	''' Last of the read-only baseline accessors; none of them has a setter, so the baseline changes
	''' only through AcceptChanges.
	''' </summary>
	Public ReadOnly Property OriginalStore_Number_TX() As String
		Get
			Return m_OrgStore_Number_TX
		End Get
	End Property
	
	''' <summary>
	''' Returns Sale_ID boxed as Object; when Sale_ID is Nothing, boxing an empty Nullable yields
	''' Nothing rather than a boxed value.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Sale_ID
		End Get
	End Property
	''' <summary>
	''' Convenience overload that loads and then accepts, so the loaded values become the baseline
	''' and the object is marked unchanged.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_Sale_Suspend)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' Set the object values using a Data transfer object
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_Sale_Suspend, ByVal Accept As Boolean)
		'Disable all events so we don't get validation and
		'notifications during the object load process
		Me.StartDataLoad()
		
		'Get the DtoClass for this object.
		m_Dto = dto
		' m_Dto is assigned before this line reads the dto, so a Nothing argument fails here with
		' m_Dto already cleared and StartDataLoad already called.
		DtoGUID = dto.DtoGUID
		' The deletion flag comes from the dto before any values are copied, so it is in place
		' while the setters run.
		IsDeleted = dto.IsDeleted
		
		' Copy dto property values
		Sale_ID = dto.Sale_ID
		' Each value goes through its property setter, so the null-or-equal rules apply. A dto
		' value equal to what the object already holds, including "" against Nothing, leaves that
		' field untouched, and reloading an existing object changes only what differs.
		Store_ID = dto.Store_ID
		Reg_Num_NR = dto.Reg_Num_NR
		User_ID = dto.User_ID
		POS_Sale_NR = dto.POS_Sale_NR
		Trans_DT = dto.Trans_DT
		Sale_DT = dto.Sale_DT
		Void_YN = dto.Void_YN
		Total_NR = dto.Total_NR
		Trans_Complete_DT = dto.Trans_Complete_DT
		Trans_UID = dto.Trans_UID
		Creat_BY = dto.Creat_BY
		Creat_DT = dto.Creat_DT
		Mod_BY = dto.Mod_BY
		Mod_DT = dto.Mod_DT
		Activ_YN = dto.Activ_YN
		Invoice_ID = dto.Invoice_ID
		Cust_Info_TX = dto.Cust_Info_TX
		ItemNum = dto.ItemNum
		Order_No = dto.Order_No
		ItemTotal = dto.ItemTotal
		SaleTotal = dto.SaleTotal
		Users_UserID = dto.Users_UserID
		Cust_ID = dto.Cust_ID
		Card_No_TX = dto.Card_No_TX
		FullName = dto.FullName
		Sale_Sts_CD = dto.Sale_Sts_CD
		Paid_DT = dto.Paid_DT
		StoreName = dto.StoreName
		ResumeSale_ID = dto.ResumeSale_ID
		Store_Number_TX = dto.Store_Number_TX

		
		'Enable all events again.
		Me.EndDataLoad()
		' When Accept is False, the Org baseline keeps its earlier values, so the loaded values
		' can still be compared against what was last accepted.
		If Accept Then
			'Call AcceptChanges to mark object as not dirty
			AcceptChanges()
		End If
		
		' Load up any child objects that have been stored in the dto.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Copy values from this object into a data transfer object.
	''' </summary>
	Public Function GetDto() As dtoV_Sale_Suspend
		' The dto is re-created here to avoid duplicate object references
		' if this method is called more than once.
		m_Dto = New dtoV_Sale_Suspend()
		' Copies the identity and deletion flag first, so the dto always carries them whatever the
		' insert and change state.
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' An inserted object gets only IsInserted; in that case HasChanges is not set here and
		' keeps the dto's default. HasChanges is written only when True, never explicitly False.
		If IsInserted Then
			m_Dto.IsInserted = True
		Else
			If HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If
		' Values are read through the getters, so the dto receives copies of the current values,
		' not the Old snapshot or the Org baseline.
		m_Dto.Sale_ID = Sale_ID
		m_Dto.Store_ID = Store_ID
		m_Dto.Reg_Num_NR = Reg_Num_NR
		m_Dto.User_ID = User_ID
		m_Dto.POS_Sale_NR = POS_Sale_NR
		m_Dto.Trans_DT = Trans_DT
		m_Dto.Sale_DT = Sale_DT
		m_Dto.Void_YN = Void_YN
		m_Dto.Total_NR = Total_NR
		m_Dto.Trans_Complete_DT = Trans_Complete_DT
		m_Dto.Trans_UID = Trans_UID
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Invoice_ID = Invoice_ID
		m_Dto.Cust_Info_TX = Cust_Info_TX
		m_Dto.ItemNum = ItemNum
		m_Dto.Order_No = Order_No
		m_Dto.ItemTotal = ItemTotal
		m_Dto.SaleTotal = SaleTotal
		m_Dto.Users_UserID = Users_UserID
		m_Dto.Cust_ID = Cust_ID
		m_Dto.Card_No_TX = Card_No_TX
		m_Dto.FullName = FullName
		m_Dto.Sale_Sts_CD = Sale_Sts_CD
		m_Dto.Paid_DT = Paid_DT
		m_Dto.StoreName = StoreName
		m_Dto.ResumeSale_ID = ResumeSale_ID
		m_Dto.Store_Number_TX = Store_Number_TX

		' Called only after m_Dto holds the new, fully populated dto and before it is returned.
		GetChildDtos()
		Return m_Dto
	End Function

	Public Function GetClone() As V_Sale_Suspend
		' Builds the copy through the parameterless constructor and the property setters, so
		' LoadNew runs and a notification fires for each value that differs from the new object's
		' state. The copy gets a fresh DtoGUID, and it gets no ParentList, no edit snapshot and no
		' AcceptChanges call, so its Original* values are whatever the parameterless constructor
		' left.
		Return New V_Sale_Suspend With _
		{.DtoGUID = Guid.NewGuid(), .Sale_ID = Sale_ID, .Store_ID = Store_ID, .Reg_Num_NR = Reg_Num_NR, .User_ID = User_ID, .POS_Sale_NR = POS_Sale_NR, .Trans_DT = Trans_DT, .Sale_DT = Sale_DT, .Void_YN = Void_YN, .Total_NR = Total_NR, .Trans_Complete_DT = Trans_Complete_DT, .Trans_UID = Trans_UID, .Creat_BY = Creat_BY, .Creat_DT = Creat_DT, .Mod_BY = Mod_BY, .Mod_DT = Mod_DT, .Activ_YN = Activ_YN, .Invoice_ID = Invoice_ID, .Cust_Info_TX = Cust_Info_TX, .ItemNum = ItemNum, .Order_No = Order_No, .ItemTotal = ItemTotal, .SaleTotal = SaleTotal, .Users_UserID = Users_UserID, .Cust_ID = Cust_ID, .Card_No_TX = Card_No_TX, .FullName = FullName, .Sale_Sts_CD = Sale_Sts_CD, .Paid_DT = Paid_DT, .StoreName = StoreName, .ResumeSale_ID = ResumeSale_ID, .Store_Number_TX = Store_Number_TX}
	End Function
End Class
