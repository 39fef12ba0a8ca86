' Holds one lot row as an editable business object with change tracking, and converts it to and
' from a dtoV_Lot together with its detail lines. Each column is kept three times: the current
' value, an Original copy taken by AcceptChanges, and an Old copy taken by BeginEdit so that
' CancelEdit can restore it. Property setters store a value only on a real change and then call
' NotifyPropertyChanged, while the constructors and the edit methods write the fields directly.
' LoadDataFromDto fills the columns, accepts them, then merges the detail DTOs. GetDto builds a
' fresh DTO whose detail array holds only changed, inserted and deleted lines.
Imports GalriVik
Imports PosCommon
Public Class V_Lot
	Inherits GalriVik.BaseBizDataObject
	''' <summary>
	''' Detail collection that each constructor creates with this lot as its owner, and that LoadNew
	''' registers in ChildCollections. The property setter can replace it, but the replacement is
	''' not added to ChildCollections.
	''' </summary>
	Private m_V_LotDtls As V_LotDtlCollection
	''' <summary>
	''' Sets defaults through the properties, so each change fires NotifyPropertyChanged. Activ_YN
	''' "Y" with Lot_Completed_YN "N" makes Status read OPEN. Neither constructor calls this method,
	''' so defaults apply only when a caller runs it.
	''' </summary>
	Public Overrides Sub LoadDefaults()
		Me.Activ_YN = "Y"
		Me.Lot_Completed_YN = "N"
		' Mod_DT takes the local clock time at the moment the defaults are loaded.
		Me.Mod_DT = Now()
	End Sub
	''' <summary>
	''' Registers the detail collection with the base class. Both constructors call this after
	''' m_V_LotDtls exists.
	''' </summary>
	Public Overrides Sub LoadNew()
		Me.ChildCollections.Add(Me.m_V_LotDtls)
	End Sub
	''' <summary>
	''' Fills m_Dto.V_LotDtls, so m_Dto must already point at the DTO being built, as GetDto
	''' arranges before it calls this method.
	''' </summary>
	Public Overrides Sub GetChildDtos()
		Dim itemDtos As New List(Of dtoV_LotDtl)
		' Only detail lines that are edited or newly inserted are sent, and unchanged lines are
		' left out. For example, five lines with two of them edited give two entries here.
		itemDtos.AddRange((From d In Me.V_LotDtls Where d.HasChanges Or d.IsInserted Select d.GetDto()))
		' Removed lines come from DeletedItems and are appended. With one removal, the example
		' above yields an array of three DTOs.
		itemDtos.AddRange((From d In Me.V_LotDtls.DeletedItems Select d.GetDto()))
		m_Dto.V_LotDtls = itemDtos.ToArray
	End Sub
	''' <summary>
	''' Reads m_Dto, so it only has effect after LoadDataFromDto has stored the incoming DTO.
	''' </summary>
	Public Overrides Sub LoadDataInChildDtos()
		' A DTO without a detail array leaves the current detail lines as they are rather than
		' clearing them.
		If m_Dto.V_LotDtls IsNot Nothing Then
			Me.V_LotDtls.MergeDtos(m_Dto.V_LotDtls)
		End If
	End Sub
	Public Property V_LotDtls() As V_LotDtlCollection
		Get
			Return m_V_LotDtls
		End Get
		Set(ByVal Value As V_LotDtlCollection)
			m_V_LotDtls = Value
		End Set
	End Property
	''' <summary>
	''' Derives a label from the two flags. Activ "Y" with Completed "N" gives OPEN, and "Y" with
	''' "Y" gives CLOSED. Every other pair, such as Activ_YN "N" or a flag that is Nothing, gives
	''' CANCEL. Lot_Completed_YN matters only when Activ_YN is "Y".
	''' </summary>
	Public ReadOnly Property Status() As String
		Get
			If Me.Activ_YN = "Y" AndAlso Me.Lot_Completed_YN = "N" Then
				Return "OPEN"
			ElseIf (Me.Activ_YN = "Y" AndAlso Me.Lot_Completed_YN = "Y") Then
				Return "CLOSED"
			Else
				Return "CANCEL"
			End If
		End Get
	End Property
	''' <summary>
	''' Creates an empty lot with its detail collection. All columns stay Nothing because
	''' LoadDefaults is not run here.
	''' </summary>
	Public Sub New()
		' This is nessesary to create teh child collections.
		Me.m_V_LotDtls = New V_LotDtlCollection(Me)
		' Must follow the creation of the collection, or ChildCollections would receive Nothing.
		Me.LoadNew()
	End Sub

	''' <summary>
	''' Takes one argument per column, in the same order as the fields below. Nothing here checks
	''' the values, so Nothing or any string is stored exactly as given.
	''' </summary>
	Public Sub New(ByVal nLot_ID As Nullable(Of Decimal), ByVal nLot_Name_TX As String, ByVal nVendor_ID As Nullable(Of Decimal), ByVal nReceipt_DT As Nullable(Of Date), _
		ByVal nLot_Cost_NR As Nullable(Of Decimal), ByVal nLot_Completed_YN As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nCreat_BY As String, _
		ByVal nCreat_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nActiv_YN As String, ByVal nVendor_Name_TX As String, _
		ByVal nInventory_Receive_ID As Nullable(Of Decimal), ByVal nBox_Qty_NR As Nullable(Of Decimal), ByVal nRef_Lot_CD As String)
		' This is nessesary to create teh child collections.
		Me.m_V_LotDtls = New V_LotDtlCollection(Me)
		Me.LoadNew()
		' The fields are written directly, so no notification fires and the Original values stay
		' Nothing until AcceptChanges runs. LoadNew adds the detail collection to ChildCollections.
		Me.m_Lot_ID = nLot_ID
		Me.m_Lot_Name_TX = nLot_Name_TX
		Me.m_Vendor_ID = nVendor_ID
		Me.m_Receipt_DT = nReceipt_DT
		Me.m_Lot_Cost_NR = nLot_Cost_NR
		Me.m_Lot_Completed_YN = nLot_Completed_YN
		Me.m_Store_ID = nStore_ID
		Me.m_Creat_BY = nCreat_BY
		Me.m_Creat_DT = nCreat_DT
		Me.m_Mod_BY = nMod_BY
		Me.m_Mod_DT = nMod_DT
		Me.m_Activ_YN = nActiv_YN
		Me.m_Vendor_Name_TX = nVendor_Name_TX
		Me.m_Inventory_Receive_ID = nInventory_Receive_ID
		Me.m_Box_Qty_NR = nBox_Qty_NR
		Me.m_Ref_Lot_CD = nRef_Lot_CD
	End Sub
	''' <summary>
	''' Collection that holds this lot; CancelEdit uses it to drop a new lot. It is Friend, so other
	''' code in the assembly can set it without going through the property.
	''' </summary>
	Friend m_ParentList As V_LotCollection
	Public Property ParentList() As V_LotCollection
		Get
			Return Me.m_ParentList
		End Get
		Set(ByVal Value As V_LotCollection)
			Me.m_ParentList = Value
		End Set
	End Property
	''' <summary>
	''' Copies each current field into its Original counterpart, which makes the present values the
	''' baseline, then lets the base class finish its own acceptance. This method itself copies only
	''' the lot's own columns.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		'Update Originals
		Me.m_OrgLot_ID = Me.m_Lot_ID
		Me.m_OrgLot_Name_TX = Me.m_Lot_Name_TX
		Me.m_OrgVendor_ID = Me.m_Vendor_ID
		Me.m_OrgReceipt_DT = Me.m_Receipt_DT
		Me.m_OrgLot_Cost_NR = Me.m_Lot_Cost_NR
		Me.m_OrgLot_Completed_YN = Me.m_Lot_Completed_YN
		Me.m_OrgStore_ID = Me.m_Store_ID
		Me.m_OrgCreat_BY = Me.m_Creat_BY
		Me.m_OrgCreat_DT = Me.m_Creat_DT
		Me.m_OrgMod_BY = Me.m_Mod_BY
		Me.m_OrgMod_DT = Me.m_Mod_DT
		Me.m_OrgActiv_YN = Me.m_Activ_YN
		Me.m_OrgVendor_Name_TX = Me.m_Vendor_Name_TX
		Me.m_OrgInventory_Receive_ID = Me.m_Inventory_Receive_ID
		Me.m_OrgBox_Qty_NR = Me.m_Box_Qty_NR
		Me.m_OrgRef_Lot_CD = Me.m_Ref_Lot_CD
		MyBase.AcceptChanges()
	End Sub
	''' <summary>
	''' Takes a snapshot into the Old fields only on the first call. Repeated calls while already
	''' editing keep that first snapshot, so CancelEdit returns to the state before editing began.
	''' The Original fields are left alone, so the edit snapshot and the accepted baseline stay
	''' separate.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not (Me.m_Editing) Then
			'Load Old Values
			Me.m_OldLot_ID = Me.m_Lot_ID
			Me.m_OldLot_Name_TX = Me.m_Lot_Name_TX
			Me.m_OldVendor_ID = Me.m_Vendor_ID
			Me.m_OldReceipt_DT = Me.m_Receipt_DT
			Me.m_OldLot_Cost_NR = Me.m_Lot_Cost_NR
			Me.m_OldLot_Completed_YN = Me.m_Lot_Completed_YN
			Me.m_OldStore_ID = Me.m_Store_ID
			Me.m_OldCreat_BY = Me.m_Creat_BY
			Me.m_OldCreat_DT = Me.m_Creat_DT
			Me.m_OldMod_BY = Me.m_Mod_BY
			Me.m_OldMod_DT = Me.m_Mod_DT
			Me.m_OldActiv_YN = Me.m_Activ_YN
			Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
			Me.m_OldInventory_Receive_ID = Me.m_Inventory_Receive_ID
			Me.m_OldBox_Qty_NR = Me.m_Box_Qty_NR
			Me.m_OldRef_Lot_CD = Me.m_Ref_Lot_CD
		End If

		Me.m_Editing = True
	End Sub
	''' <summary>
	''' Restores the Old snapshot only if an edit was begun. Without a prior BeginEdit, the fields
	''' are left as they are.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If Me.m_Editing Then
			'Restore Old Values
			Me.m_Lot_ID = Me.m_OldLot_ID
			Me.m_Lot_Name_TX = Me.m_OldLot_Name_TX
			Me.m_Vendor_ID = Me.m_OldVendor_ID
			Me.m_Receipt_DT = Me.m_OldReceipt_DT
			Me.m_Lot_Cost_NR = Me.m_OldLot_Cost_NR
			Me.m_Lot_Completed_YN = Me.m_OldLot_Completed_YN
			Me.m_Store_ID = Me.m_OldStore_ID
			Me.m_Creat_BY = Me.m_OldCreat_BY
			Me.m_Creat_DT = Me.m_OldCreat_DT
			Me.m_Mod_BY = Me.m_OldMod_BY
			Me.m_Mod_DT = Me.m_OldMod_DT
			Me.m_Activ_YN = Me.m_OldActiv_YN
			Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
			Me.m_Inventory_Receive_ID = Me.m_OldInventory_Receive_ID
			Me.m_Box_Qty_NR = Me.m_OldBox_Qty_NR
			Me.m_Ref_Lot_CD = Me.m_OldRef_Lot_CD
		End If
		' Whether or not an edit was begun, a lot flagged as new that sits in a parent list is
		' removed from that list. Cancelling a freshly added row therefore drops it.
		If m_NewObject And (Me.m_ParentList IsNot Nothing) Then
			Me.m_ParentList.Remove(Me)
		End If
		' Clearing the flag lets the next BeginEdit take a fresh snapshot.
		Me.m_Editing = False
	End Sub
	''' <summary>
	''' LoadDataFromDto copies this value in and GetDto copies it out. GetClone does not copy it.
	''' </summary>
	Public Property DtoGUID() As System.Guid
		Get
			Return Me.m_DtoGUID
		End Get
		Set(ByVal Value As System.Guid)
			Me.m_DtoGUID = Value
		End Set
	End Property
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Holds the DTO last loaded or last built. GetDto replaces it, so after a GetDto call
	''' LoadDataInChildDtos would read the outgoing DTO.
	''' </summary>
	Private m_Dto As dtoV_Lot
	''' <summary>
	''' The getter returns a new Nullable holding the same value, so callers get Nothing or the
	''' number exactly as stored.
	''' </summary>
	Public Property Lot_ID() As Nullable(Of Decimal)
		Get
			If (Me.m_Lot_ID.HasValue = False) Then
				Return New System.Nullable(Of Decimal)
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Lot_ID.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Stores and notifies only on a real change: null to a value, a value to null, or one
			' value to a different one. Setting 5 over 5, or Nothing over Nothing, does nothing,
			' while 7 over 5 notifies once. Every Nullable property below follows the same three
			' cases.
			If (Value.HasValue = True) And (Me.m_Lot_ID.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Lot_ID = Value
				Me.NotifyPropertyChanged("Lot_ID")
			ElseIf (Me.m_Lot_ID.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Lot_ID = Value
				Me.NotifyPropertyChanged("Lot_ID")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Lot_ID.HasValue = True) AndAlso (Value.Equals(Me.m_Lot_ID) = False) Then
				'Has Value has changed
				Me.m_Lot_ID = Value
				Me.NotifyPropertyChanged("Lot_ID")
			End If
		End Set
	End Property
	Private m_Lot_ID As Nullable(Of Decimal)
	Public Property Lot_Name_TX() As String
		Get
			Return Me.m_Lot_Name_TX
		End Get
		Set(ByVal Value As String)

			' Null and empty are treated alike. Going from Nothing to "" or back neither stores
			' nor notifies, so the field can keep either form. Otherwise the setter stores and
			' notifies on a change between empty and non-empty, or between two different texts.
			' Every String property below uses this rule.
			If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Lot_Name_TX) Then
				Me.m_Lot_Name_TX = Value
				Me.NotifyPropertyChanged("Lot_Name_TX")
			ElseIf Not (String.IsNullOrEmpty(Me.m_Lot_Name_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Lot_Name_TX = Value
				Me.NotifyPropertyChanged("Lot_Name_TX")
			ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(Me.m_Lot_Name_TX)) AndAlso Not (Value.Equals(Me.m_Lot_Name_TX)) Then
				Me.m_Lot_Name_TX = Value
				Me.NotifyPropertyChanged("Lot_Name_TX")
			End If

		End Set
	End Property
	Private m_Lot_Name_TX As String
	Public Property Vendor_ID() As Nullable(Of Decimal)
		Get
			If (Me.m_Vendor_ID.HasValue = False) Then
				Return New System.Nullable(Of Decimal)
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Vendor_ID.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Vendor_Name_TX is a separate field and is not updated when this value changes.
			If (Value.HasValue = True) And (Me.m_Vendor_ID.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Vendor_ID = Value
				Me.NotifyPropertyChanged("Vendor_ID")
			ElseIf (Me.m_Vendor_ID.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Vendor_ID = Value
				Me.NotifyPropertyChanged("Vendor_ID")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Vendor_ID.HasValue = True) AndAlso (Value.Equals(Me.m_Vendor_ID) = False) Then
				'Has Value has changed
				Me.m_Vendor_ID = Value
				Me.NotifyPropertyChanged("Vendor_ID")
			End If
		End Set
	End Property
	Private m_Vendor_ID As Nullable(Of Decimal)
	Public Property Receipt_DT() As Nullable(Of Date)
		Get
			If (Me.m_Receipt_DT.HasValue = False) Then
				Return New System.Nullable(Of Date)
			Else
				Return New System.Nullable(Of Date)(Me.m_Receipt_DT.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Date))
			' Date equality includes the time of day, so the same day with a different time still
			' counts as a change.
			If (Value.HasValue = True) And (Me.m_Receipt_DT.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Receipt_DT = Value
				Me.NotifyPropertyChanged("Receipt_DT")
			ElseIf (Me.m_Receipt_DT.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Receipt_DT = Value
				Me.NotifyPropertyChanged("Receipt_DT")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Receipt_DT.HasValue = True) AndAlso (Value.Equals(Me.m_Receipt_DT) = False) Then
				'Has Value has changed
				Me.m_Receipt_DT = Value
				Me.NotifyPropertyChanged("Receipt_DT")
			End If
		End Set
	End Property
	Private m_Receipt_DT As Nullable(Of Date)
	Public Property Lot_Cost_NR() As Nullable(Of Decimal)
		Get
			If (Me.m_Lot_Cost_NR.HasValue = False) Then
				Return New System.Nullable(Of Decimal)
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Lot_Cost_NR.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Decimal equality ignores trailing zeros, so 10.5 replacing 10.50 is not a change and
			' raises no notification.
			If (Value.HasValue = True) And (Me.m_Lot_Cost_NR.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Lot_Cost_NR = Value
				Me.NotifyPropertyChanged("Lot_Cost_NR")
			ElseIf (Me.m_Lot_Cost_NR.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Lot_Cost_NR = Value
				Me.NotifyPropertyChanged("Lot_Cost_NR")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Lot_Cost_NR.HasValue = True) AndAlso (Value.Equals(Me.m_Lot_Cost_NR) = False) Then
				'Has Value has changed
				Me.m_Lot_Cost_NR = Value
				Me.NotifyPropertyChanged("Lot_Cost_NR")
			End If
		End Set
	End Property
	Private m_Lot_Cost_NR As Nullable(Of Decimal)
	Public Property Lot_Completed_YN() As String
		Get
			Return Me.m_Lot_Completed_YN
		End Get
		Set(ByVal Value As String)

			' A change here also changes what Status returns, but only a Lot_Completed_YN
			' notification is raised, not one for Status.
			If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Lot_Completed_YN) Then
				Me.m_Lot_Completed_YN = Value
				Me.NotifyPropertyChanged("Lot_Completed_YN")
			ElseIf Not (String.IsNullOrEmpty(Me.m_Lot_Completed_YN)) And String.IsNullOrEmpty(Value) Then
				Me.m_Lot_Completed_YN = Value
				Me.NotifyPropertyChanged("Lot_Completed_YN")
			ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(Me.m_Lot_Completed_YN)) AndAlso Not (Value.Equals(Me.m_Lot_Completed_YN)) Then
				Me.m_Lot_Completed_YN = Value
				Me.NotifyPropertyChanged("Lot_Completed_YN")
			End If

		End Set
	End Property
	Private m_Lot_Completed_YN As String
	Public Property Store_ID() As Nullable(Of Decimal)
		Get
			If (Me.m_Store_ID.HasValue = False) Then
				Return New System.Nullable(Of Decimal)
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Store_ID.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Same three-case rule as Lot_ID; clearing the store to Nothing is reported as a
			' change.
			If (Value.HasValue = True) And (Me.m_Store_ID.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Store_ID = Value
				Me.NotifyPropertyChanged("Store_ID")
			ElseIf (Me.m_Store_ID.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Store_ID = Value
				Me.NotifyPropertyChanged("Store_ID")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Store_ID.HasValue = True) AndAlso (Value.Equals(Me.m_Store_ID) = False) Then
				'Has Value has changed
				Me.m_Store_ID = Value
				Me.NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property
	Private m_Store_ID As Nullable(Of Decimal)
	Public Property Creat_BY() As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal Value As String)

			If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf Not (String.IsNullOrEmpty(Me.m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(Me.m_Creat_BY)) AndAlso Not (Value.Equals(Me.m_Creat_BY)) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			End If

		End Set
	End Property
	Private m_Creat_BY As String
	Public Property Creat_DT() As Nullable(Of Date)
		Get
			If (Me.m_Creat_DT.HasValue = False) Then
				Return New System.Nullable(Of Date)
			Else
				Return New System.Nullable(Of Date)(Me.m_Creat_DT.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Date))
			' Creat_DT is written only when a caller or a load sets it; nothing in this class
			' stamps it automatically.
			If (Value.HasValue = True) And (Me.m_Creat_DT.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf (Me.m_Creat_DT.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Creat_DT.HasValue = True) AndAlso (Value.Equals(Me.m_Creat_DT) = False) Then
				'Has Value has changed
				Me.m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property
	Private m_Creat_DT As Nullable(Of Date)
	Public Property Mod_BY() As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal Value As String)

			If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf Not (String.IsNullOrEmpty(Me.m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(Me.m_Mod_BY)) AndAlso Not (Value.Equals(Me.m_Mod_BY)) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			End If

		End Set
	End Property
	Private m_Mod_BY As String
	Public Property Mod_DT() As Nullable(Of Date)
		Get
			If (Me.m_Mod_DT.HasValue = False) Then
				Return New System.Nullable(Of Date)
			Else
				Return New System.Nullable(Of Date)(Me.m_Mod_DT.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Date))
			' LoadDefaults sets this through the setter, so on a new lot the move from Nothing to
			' the current time notifies.
			If (Value.HasValue = True) And (Me.m_Mod_DT.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf (Me.m_Mod_DT.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Mod_DT.HasValue = True) AndAlso (Value.Equals(Me.m_Mod_DT) = False) Then
				'Has Value has changed
				Me.m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property
	Private m_Mod_DT As Nullable(Of Date)
	Public Property Activ_YN() As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set(ByVal Value As String)

			' Like Lot_Completed_YN, a change here alters Status without any notification for
			' Status itself.
			If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf Not (String.IsNullOrEmpty(Me.m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso Not (Value.Equals(Me.m_Activ_YN)) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			End If

		End Set
	End Property
	Private m_Activ_YN As String
	Public Property Vendor_Name_TX() As String
		Get
			Return Me.m_Vendor_Name_TX
		End Get
		Set(ByVal Value As String)

			If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Vendor_Name_TX) Then
				Me.m_Vendor_Name_TX = Value
				Me.NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not (String.IsNullOrEmpty(Me.m_Vendor_Name_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Vendor_Name_TX = Value
				Me.NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(Me.m_Vendor_Name_TX)) AndAlso Not (Value.Equals(Me.m_Vendor_Name_TX)) Then
				Me.m_Vendor_Name_TX = Value
				Me.NotifyPropertyChanged("Vendor_Name_TX")
			End If

		End Set
	End Property
	Private m_Vendor_Name_TX As String
	Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
		Get
			If (Me.m_Inventory_Receive_ID.HasValue = False) Then
				Return New System.Nullable(Of Decimal)
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Inventory_Receive_ID.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Same rule as the other Nullable columns; a value of zero is still a value, so
			' Nothing to 0 notifies.
			If (Value.HasValue = True) And (Me.m_Inventory_Receive_ID.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Inventory_Receive_ID = Value
				Me.NotifyPropertyChanged("Inventory_Receive_ID")
			ElseIf (Me.m_Inventory_Receive_ID.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Inventory_Receive_ID = Value
				Me.NotifyPropertyChanged("Inventory_Receive_ID")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Inventory_Receive_ID.HasValue = True) AndAlso (Value.Equals(Me.m_Inventory_Receive_ID) = False) Then
				'Has Value has changed
				Me.m_Inventory_Receive_ID = Value
				Me.NotifyPropertyChanged("Inventory_Receive_ID")
			End If
		End Set
	End Property
	Private m_Inventory_Receive_ID As Nullable(Of Decimal)
	Public Property Box_Qty_NR() As Nullable(Of Decimal)
		Get
			If (Me.m_Box_Qty_NR.HasValue = False) Then
				Return New System.Nullable(Of Decimal)
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Box_Qty_NR.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' A zero quantity is a value, not null, so moving from Nothing to 0 notifies, and 0
			' back to Nothing notifies again.
			If (Value.HasValue = True) And (Me.m_Box_Qty_NR.HasValue = False) Then
				'Went from null to hasvalue
				Me.m_Box_Qty_NR = Value
				Me.NotifyPropertyChanged("Box_Qty_NR")
			ElseIf (Me.m_Box_Qty_NR.HasValue = True) And (Value.HasValue = False) Then
				'went from has value to null
				Me.m_Box_Qty_NR = Value
				Me.NotifyPropertyChanged("Box_Qty_NR")
			ElseIf (Value.HasValue = True) AndAlso (Me.m_Box_Qty_NR.HasValue = True) AndAlso (Value.Equals(Me.m_Box_Qty_NR) = False) Then
				'Has Value has changed
				Me.m_Box_Qty_NR = Value
				Me.NotifyPropertyChanged("Box_Qty_NR")
			End If
		End Set
	End Property
	Private m_Box_Qty_NR As Nullable(Of Decimal)
	Public Property Ref_Lot_CD() As String
		Get
			Return Me.m_Ref_Lot_CD
		End Get
		Set(ByVal Value As String)

			' Last of the tracked columns. A new column needs matching fields and lines in the
			' constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and
			' GetClone.
			If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Ref_Lot_CD) Then
				Me.m_Ref_Lot_CD = Value
				Me.NotifyPropertyChanged("Ref_Lot_CD")
			ElseIf Not (String.IsNullOrEmpty(Me.m_Ref_Lot_CD)) And String.IsNullOrEmpty(Value) Then
				Me.m_Ref_Lot_CD = Value
				Me.NotifyPropertyChanged("Ref_Lot_CD")
			ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(Me.m_Ref_Lot_CD)) AndAlso Not (Value.Equals(Me.m_Ref_Lot_CD)) Then
				Me.m_Ref_Lot_CD = Value
				Me.NotifyPropertyChanged("Ref_Lot_CD")
			End If

		End Set
	End Property
	Private m_Ref_Lot_CD As String
	''' <summary>
	''' Baseline copies written only by AcceptChanges. Each Original property returns its field as
	''' stored, and all of them stay Nothing on a lot that has never been accepted.
	''' </summary>
	Private m_OrgLot_ID As Nullable(Of Decimal)

	Public ReadOnly Property OriginalLot_ID() As Nullable(Of Decimal)
		Get
			Return Me.m_OrgLot_ID
		End Get
	End Property
	Private m_OrgLot_Name_TX As String

	Public ReadOnly Property OriginalLot_Name_TX() As String
		Get
			Return Me.m_OrgLot_Name_TX
		End Get
	End Property
	Private m_OrgVendor_ID As Nullable(Of Decimal)

	Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
		Get
			Return Me.m_OrgVendor_ID
		End Get
	End Property
	Private m_OrgReceipt_DT As Nullable(Of Date)

	Public ReadOnly Property OriginalReceipt_DT() As Nullable(Of Date)
		Get
			Return Me.m_OrgReceipt_DT
		End Get
	End Property
	Private m_OrgLot_Cost_NR As Nullable(Of Decimal)

	Public ReadOnly Property OriginalLot_Cost_NR() As Nullable(Of Decimal)
		Get
			Return Me.m_OrgLot_Cost_NR
		End Get
	End Property
	Private m_OrgLot_Completed_YN As String

	''' <summary>
	''' Comparing this with Lot_Completed_YN shows whether the completion flag changed since the
	''' last AcceptChanges.
	''' </summary>
	Public ReadOnly Property OriginalLot_Completed_YN() As String
		Get
			Return Me.m_OrgLot_Completed_YN
		End Get
	End Property
	Private m_OrgStore_ID As Nullable(Of Decimal)

	Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
		Get
			Return Me.m_OrgStore_ID
		End Get
	End Property
	Private m_OrgCreat_BY As String

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return Me.m_OrgCreat_BY
		End Get
	End Property
	Private m_OrgCreat_DT As Nullable(Of Date)

	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
		Get
			Return Me.m_OrgCreat_DT
		End Get
	End Property
	Private m_OrgMod_BY As String

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return Me.m_OrgMod_BY
		End Get
	End Property
	Private m_OrgMod_DT As Nullable(Of Date)

	Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
		Get
			Return Me.m_OrgMod_DT
		End Get
	End Property
	Private m_OrgActiv_YN As String

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			' Comparing this with Activ_YN shows whether the active flag changed since the last
			' AcceptChanges.
			Return Me.m_OrgActiv_YN
		End Get
	End Property
	Private m_OrgVendor_Name_TX As String

	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
			Return Me.m_OrgVendor_Name_TX
		End Get
	End Property
	Private m_OrgInventory_Receive_ID As Nullable(Of Decimal)

	Public ReadOnly Property OriginalInventory_Receive_ID() As Nullable(Of Decimal)
		Get
			Return Me.m_OrgInventory_Receive_ID
		End Get
	End Property
	Private m_OrgBox_Qty_NR As Nullable(Of Decimal)

	Public ReadOnly Property OriginalBox_Qty_NR() As Nullable(Of Decimal)
		Get
			Return Me.m_OrgBox_Qty_NR
		End Get
	End Property
	Private m_OrgRef_Lot_CD As String

	Public ReadOnly Property OriginalRef_Lot_CD() As String
		Get
			Return Me.m_OrgRef_Lot_CD
		End Get
	End Property
	''' <summary>
	''' Edit snapshot written by BeginEdit and read back by CancelEdit. Unlike the Original fields,
	''' no property exposes these fields outside the class.
	''' </summary>
	Private m_OldLot_ID As Nullable(Of Decimal)
	Private m_OldLot_Name_TX As String
	Private m_OldVendor_ID As Nullable(Of Decimal)
	Private m_OldReceipt_DT As Nullable(Of Date)
	Private m_OldLot_Cost_NR As Nullable(Of Decimal)
	Private m_OldLot_Completed_YN As String
	Private m_OldStore_ID As Nullable(Of Decimal)
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As Nullable(Of Date)
	Private m_OldActiv_YN As String
	Private m_OldVendor_Name_TX As String
	Private m_OldInventory_Receive_ID As Nullable(Of Decimal)
	Private m_OldBox_Qty_NR As Nullable(Of Decimal)
	Private m_OldRef_Lot_CD As String
	''' <summary>
	''' Returns Lot_ID boxed. A Lot_ID with no value boxes to Nothing, so a lot without an ID
	''' reports no key.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Lot_ID
		End Get
	End Property

	''' <summary>
	''' Loads and accepts in one step, so the loaded values become the Originals.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_Lot)
		LoadDataFromDto(dto, True)
	End Sub
	''' <summary>
	''' With Accept set to False, the values are loaded but the Originals keep their earlier
	''' contents, so later comparisons are made against the previous baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_Lot, ByVal Accept As Boolean)
		' This code is here to prevent any on change code from firing during load.
		' The first step is to tell the object you are loading data.
		Me.StartDataLoad()
		'  Now load the data.
		Me.m_Dto = dto
		' DtoGUID and IsDeleted come straight from the DTO. The columns go through their setters,
		' which skip any value equal to the current one.
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Lot_ID = dto.Lot_ID
		Me.Lot_Name_TX = dto.Lot_Name_TX
		Me.Vendor_ID = dto.Vendor_ID
		Me.Receipt_DT = dto.Receipt_DT
		Me.Lot_Cost_NR = dto.Lot_Cost_NR
		Me.Lot_Completed_YN = dto.Lot_Completed_YN
		Me.Store_ID = dto.Store_ID
		Me.Creat_BY = dto.Creat_BY
		Me.Creat_DT = dto.Creat_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Activ_YN = dto.Activ_YN
		Me.Vendor_Name_TX = dto.Vendor_Name_TX
		Me.Inventory_Receive_ID = dto.Inventory_Receive_ID
		Me.Box_Qty_NR = dto.Box_Qty_NR
		Me.Ref_Lot_CD = dto.Ref_Lot_CD
		' Now tell the object that you are done loading data.

		Me.EndDataLoad()
		' AcceptChanges runs after EndDataLoad, so the Originals capture the complete loaded row.
		If Accept Then
			Me.AcceptChanges()
		End If
		' Runs last, after acceptance, and uses the m_Dto stored at the start to merge the
		' incoming detail lines.
		Me.LoadDataInChildDtos()
	End Sub
	Public Function GetDto() As dtoV_Lot

		' Each call builds a new DTO and replaces m_Dto before GetChildDtos writes the detail
		' array into it.
		Me.m_Dto = New dtoV_Lot
		Me.m_Dto.DtoGUID = Me.DtoGUID
		Me.m_Dto.IsDeleted = Me.IsDeleted
		' An inserted lot is flagged only as inserted, even if it also has changes. HasChanges is
		' set only for a lot that is not inserted, and an unchanged lot sets neither flag.
		If Me.IsInserted Then
			Me.m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			Me.m_Dto.HasChanges = True
		End If
		Me.m_Dto.Lot_ID = Me.Lot_ID
		Me.m_Dto.Lot_Name_TX = Me.Lot_Name_TX
		Me.m_Dto.Vendor_ID = Me.Vendor_ID
		Me.m_Dto.Receipt_DT = Me.Receipt_DT
		Me.m_Dto.Lot_Cost_NR = Me.Lot_Cost_NR
		Me.m_Dto.Lot_Completed_YN = Me.Lot_Completed_YN
		Me.m_Dto.Store_ID = Me.Store_ID
		Me.m_Dto.Creat_BY = Me.Creat_BY
		Me.m_Dto.Creat_DT = Me.Creat_DT
		Me.m_Dto.Mod_BY = Me.Mod_BY
		Me.m_Dto.Mod_DT = Me.Mod_DT
		Me.m_Dto.Activ_YN = Me.Activ_YN
		Me.m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
		Me.m_Dto.Inventory_Receive_ID = Me.Inventory_Receive_ID
		Me.m_Dto.Box_Qty_NR = Me.Box_Qty_NR
		Me.m_Dto.Ref_Lot_CD = Me.Ref_Lot_CD
		' Detail DTOs are attached last, so the array holds only changed, inserted and deleted
		' lines.
		Me.GetChildDtos()
		Return Me.m_Dto
	End Function
	''' <summary>
	''' Copies the sixteen columns through the property setters of a new lot. DtoGUID, IsDeleted,
	''' ParentList and the detail lines are not copied, and the Originals stay Nothing because
	''' AcceptChanges is not called.
	''' </summary>
	Public Function GetClone() As V_Lot
		Return New V_Lot() With {.Lot_ID = Me.Lot_ID, _
			.Lot_Name_TX = Me.Lot_Name_TX, _
			.Vendor_ID = Me.Vendor_ID, _
			.Receipt_DT = Me.Receipt_DT, _
			.Lot_Cost_NR = Me.Lot_Cost_NR, _
			.Lot_Completed_YN = Me.Lot_Completed_YN, _
			.Store_ID = Me.Store_ID, _
			.Creat_BY = Me.Creat_BY, _
			.Creat_DT = Me.Creat_DT, _
			.Mod_BY = Me.Mod_BY, _
			.Mod_DT = Me.Mod_DT, _
			.Activ_YN = Me.Activ_YN, _
			.Vendor_Name_TX = Me.Vendor_Name_TX, _
			.Inventory_Receive_ID = Me.Inventory_Receive_ID, _
			.Box_Qty_NR = Me.Box_Qty_NR, _
			.Ref_Lot_CD = Me.Ref_Lot_CD}
	End Function
End Class
