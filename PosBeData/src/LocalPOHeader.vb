''' <summary> Business Entity class for LocalPOHeader. </summary>
Public Class LocalPOHeader
	Inherits GalriVik.BaseBizDataObject

#Region " Private member variables "
    ''' <summary>
    ''' Detail lines of this order. Both constructors create the collection with Me as its owner.
    ''' The LocalPODtls setter can swap in any collection, including Nothing.
    ''' </summary>
    Private m_LocalPODtls As LocalPODtlCollection
    ''' <summary>
    ''' Current values. Each field has three copies: this one, an m_Old copy for CancelEdit and an
    ''' m_Org copy for the accepted state. A new field needs all three, plus matching lines in
    ''' BeginEdit, CancelEdit, AcceptChanges, the full constructor and GetClone. If one is missed,
    ''' that field silently drops out of cancel, the accepted state or cloning.
    ''' </summary>
    Private m_PO_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' PO_No_TX is plain text with no format check anywhere in this class. Its setter compares
    ''' ordinally, so "po-1" and "PO-1" count as two different numbers, and changing one to the
    ''' other is stored and notified.
    ''' </summary>
    Private m_PO_No_TX As String
    ''' <summary>
    ''' The vendor id, the vendor name, the vendor address id and the Vendor_Address_* text fields
    ''' are each set on their own. Changing Vendor_ID never refreshes the name or the address text.
    ''' A caller that switches vendor has to set those fields as well if they are meant to match.
    ''' </summary>
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Vendor_Address_ID As Nullable(Of Decimal)
    Private m_Ref_PO_Sts_CD As String
    ''' <summary>
    ''' The three order dates are Nullable(Of Date), so "no date" is HasValue = False, not a
    ''' sentinel such as Date.MinValue. Every getter and setter of these fields relies on HasValue
    ''' for that distinction, as do the m_Old and m_Org copies.
    ''' </summary>
    Private m_PO_DT As Nullable(Of Date)
    Private m_Ship_DT As Nullable(Of Date)
    Private m_Cancel_DT As Nullable(Of Date)
    Private m_Ship_Type_CD As String
    Private m_Notes_TX As String
    ''' <summary>
    ''' The ship-to warehouse id, name and address id are independent fields like the vendor group.
    ''' Setting the warehouse id leaves Ship_To_Name_TX and the Ship_To_Address_* text as they were.
    ''' </summary>
    Private m_Ship_To_Warehouse_ID As Nullable(Of Decimal)
    Private m_Ship_To_Name_TX As String
    Private m_Ship_To_Address_ID As Nullable(Of Decimal)
    Private m_Ref_Terms_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Pay_To_Vendor_ID is separate from Vendor_ID, and no code here copies one into the other. On
    ''' a header built with New(), it stays Nothing until a caller assigns it, even when Vendor_ID
    ''' is set.
    ''' </summary>
    Private m_Pay_To_Vendor_ID As Nullable(Of Decimal)
    Private m_Pay_To_Name_TX As String
    Private m_Pay_To_Address_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Creat_DT, Creat_BY, Mod_DT and Mod_BY are never stamped by this class. The setters store
    ''' only what the caller passes, and no other property setter touches Mod_DT or Mod_BY when its
    ''' own field changes.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Own_BY is a Nullable(Of Decimal), unlike the string Creat_BY and Mod_BY. Its setter
    ''' therefore uses the numeric change check, not the string rule that treats Nothing and ""
    ''' alike.
    ''' </summary>
    Private m_Own_BY As Nullable(Of Decimal)
    Private m_Vendor_Order_No_TX As String
    Private m_Vendor_Account_TX As String
    Private m_Updated_YN As String
    ''' <summary>
    ''' Local_PO_ID is a String while PO_ID is a Nullable(Of Decimal). Nothing in this class derives
    ''' one from the other or keeps them in step. A header can therefore carry a PO_ID with no
    ''' Local_PO_ID, or the reverse. Setting one never changes the other, and each raises only its
    ''' own notification.
    ''' </summary>
    Private m_Local_PO_ID As String
    Private m_Vendor_Address_TX As String
    Private m_Vendor_Address_City_TX As String
    Private m_Vendor_Address_State_TX As String
    Private m_Vendor_Address_Zip_TX As String
    Private m_Vendor_Address_Country_TX As String
    Private m_Ship_To_Address_TX As String
    Private m_Ship_To_Address_City_TX As String
    Private m_Ship_To_Address_State_TX As String
    Private m_Ship_To_Address_Zip_TX As String
    ''' <summary>
    ''' Ship_To_Address_Country and Pay_To_Address_Country lack the _TX suffix that
    ''' Vendor_Address_Country_TX has. The properties, the m_Old and m_Org copies, the constructor
    ''' parameters and the NotifyPropertyChanged strings all use these names as they stand, so
    ''' mapping code has to use them exactly as well.
    ''' </summary>
    Private m_Ship_To_Address_Country As String
    Private m_Pay_To_Address_TX As String
    Private m_Pay_To_Address_City_TX As String
    Private m_Pay_To_Address_State_TX As String
    Private m_Pay_To_Address_Zip_TX As String
    Private m_Pay_To_Address_Country As String
#End Region

	''' <summary>
	''' Assigns through the properties, so both defaults pass the change check and call
	''' NotifyPropertyChanged. Only these two fields get a value here. Every other field keeps
	''' Nothing.
	''' </summary>
	Public Overrides Sub LoadDefaults()
		' Going through the setter matters. On a fresh object m_Updated_YN is Nothing, so the
		' "empty to text" case fires and NotifyPropertyChanged("Updated_YN") is raised once. If
		' the field already held "N", the setter would do nothing and raise nothing.
		Updated_YN = "N"
		' Activ_YN takes the same path. Nothing to "Y" stores and notifies once. A later call
		' finds "Y" and raises nothing. If the value was changed to "N" in between, the call puts
		' "Y" back and notifies again.
		Activ_YN = "Y"
	End Sub

    ''' <summary>
    ''' Registers the detail collection in ChildCollections only on the first call, before the base
    ''' connection is set. Later calls skip the registration, including those made by the ParentList
    ''' setter. ChildCollections therefore keeps the collection held at the first call, even if
    ''' LocalPODtls is replaced afterwards.
    ''' </summary>
    Public Overrides Sub SetDBConn(d As GalriVik.IDBConn)
        ' The flag check comes before anything touches d, so registration happens even when d is
        ' Nothing. Only the base call below receives the connection.
        If (Not m_IsChildCollectionsInit) Then
            ' Whatever m_LocalPODtls holds at this moment is what gets registered. If the
            ' LocalPODtls setter stored Nothing before the first SetDBConn, then Nothing is the
            ' entry added here.
            Me.ChildCollections.Add(m_LocalPODtls)
            ' The flag is set only after Add returns. If Add throws, the flag stays False, and the
            ' next SetDBConn call tries the registration again.
            m_IsChildCollectionsInit = True
        End If

        ' The base call sits outside the If, so every SetDBConn call, first or later, hands d to
        ' the base class even when registration is skipped.
        MyBase.SetDBConn(d)
    End Sub


    ''' <summary>
    ''' The setter does not pass Me to the new collection and does not touch ChildCollections. The
    ''' new collection is stored exactly as given.
    ''' </summary>
    Public Property LocalPODtls() As PosBeData.LocalPODtlCollection
        Get
            ' Returns the stored reference with no fallback. Both constructors fill the field, so
            ' it is Nothing only if the setter was given Nothing.
            Return m_LocalPODtls
        End Get
        Set(value As PosBeData.LocalPODtlCollection)
            m_LocalPODtls = value

        End Set
    End Property

	''' <summary>
	''' The detail collection is created before LoadNew runs, so it already exists during LoadNew.
	''' </summary>
	Public Sub New()
		m_LocalPODtls = New LocalPODtlCollection(Me)

		LoadNew()
	End Sub

#Region " Public properties "
    ''' <summary>
    ''' Writes the fields directly instead of using the property setters. No NotifyPropertyChanged
    ''' calls are made, and Nothing and "" are stored exactly as passed. LoadNew is not called,
    ''' unlike in the parameterless constructor. The m_Org values stay Nothing until AcceptChanges
    ''' runs, so every Original* property returns Nothing until then. Arguments are positional and
    ''' many share a type, so swapping two of them still compiles.
    ''' </summary>
    Public Sub New(
	ByVal nPO_ID As Nullable(Of Decimal), ByVal nPO_No_TX As String, ByVal nVendor_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nVendor_Address_ID As Nullable(Of Decimal), ByVal nRef_PO_Sts_CD As String, ByVal nPO_DT As Nullable(Of Date), ByVal nShip_DT As Nullable(Of Date), ByVal nCancel_DT As Nullable(Of Date), ByVal nShip_Type_CD As String, ByVal nNotes_TX As String, ByVal nShip_To_Warehouse_ID As Nullable(Of Decimal), ByVal nShip_To_Name_TX As String, ByVal nShip_To_Address_ID As Nullable(Of Decimal), ByVal nRef_Terms_ID As Nullable(Of Decimal), ByVal nPay_To_Vendor_ID As Nullable(Of Decimal), ByVal nPay_To_Name_TX As String, ByVal nPay_To_Address_ID As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nOwn_BY As Nullable(Of Decimal), ByVal nVendor_Order_No_TX As String, ByVal nVendor_Account_TX As String, ByVal nUpdated_YN As String, ByVal nLocal_PO_ID As String, ByVal nVendor_Address_TX As String, ByVal nVendor_Address_City_TX As String, ByVal nVendor_Address_State_TX As String, ByVal nVendor_Address_Zip_TX As String, ByVal nVendor_Address_Country_TX As String, ByVal nShip_To_Address_TX As String, ByVal nShip_To_Address_City_TX As String, ByVal nShip_To_Address_State_TX As String, ByVal nShip_To_Address_Zip_TX As String, ByVal nShip_To_Address_Country As String, ByVal nPay_To_Address_TX As String, ByVal nPay_To_Address_City_TX As String, ByVal nPay_To_Address_State_TX As String, ByVal nPay_To_Address_Zip_TX As String, ByVal nPay_To_Address_Country As String)
		' The first step matches the parameterless constructor. An entity built from stored values
		' therefore also starts with a detail collection of its own, owned by Me, rather than
		' Nothing.
		m_LocalPODtls = New LocalPODtlCollection(Me)

		' Direct assignment skips the change check. Passing 1.00 stores 1.00 exactly, whereas the
		' PO_ID setter would keep an earlier 1.0. Loading through this constructor keeps Decimal
		' scale and DateTime Kind exactly as passed.
		m_PO_ID = nPO_ID
		m_PO_No_TX = nPO_No_TX
		m_Vendor_ID = nVendor_ID
		m_Vendor_Name_TX = nVendor_Name_TX
		m_Vendor_Address_ID = nVendor_Address_ID
		m_Ref_PO_Sts_CD = nRef_PO_Sts_CD
		m_PO_DT = nPO_DT
		m_Ship_DT = nShip_DT
		m_Cancel_DT = nCancel_DT
		m_Ship_Type_CD = nShip_Type_CD
		m_Notes_TX = nNotes_TX
		m_Ship_To_Warehouse_ID = nShip_To_Warehouse_ID
		m_Ship_To_Name_TX = nShip_To_Name_TX
		m_Ship_To_Address_ID = nShip_To_Address_ID
		m_Ref_Terms_ID = nRef_Terms_ID
		m_Pay_To_Vendor_ID = nPay_To_Vendor_ID
		m_Pay_To_Name_TX = nPay_To_Name_TX
		m_Pay_To_Address_ID = nPay_To_Address_ID
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		' m_Activ_YN and m_Updated_YN take the caller's values as they are. LoadDefaults is not
		' called here, so a Nothing argument leaves these flags Nothing rather than "Y" or "N".
		m_Activ_YN = nActiv_YN
		m_Own_BY = nOwn_BY
		m_Vendor_Order_No_TX = nVendor_Order_No_TX
		m_Vendor_Account_TX = nVendor_Account_TX
		m_Updated_YN = nUpdated_YN
		' This value is what PkId returns, so the entity's key is set as soon as this constructor
		' returns.
		m_Local_PO_ID = nLocal_PO_ID
		m_Vendor_Address_TX = nVendor_Address_TX
		m_Vendor_Address_City_TX = nVendor_Address_City_TX
		m_Vendor_Address_State_TX = nVendor_Address_State_TX
		m_Vendor_Address_Zip_TX = nVendor_Address_Zip_TX
		m_Vendor_Address_Country_TX = nVendor_Address_Country_TX
		m_Ship_To_Address_TX = nShip_To_Address_TX
		m_Ship_To_Address_City_TX = nShip_To_Address_City_TX
		m_Ship_To_Address_State_TX = nShip_To_Address_State_TX
		m_Ship_To_Address_Zip_TX = nShip_To_Address_Zip_TX
		m_Ship_To_Address_Country = nShip_To_Address_Country
		m_Pay_To_Address_TX = nPay_To_Address_TX
		m_Pay_To_Address_City_TX = nPay_To_Address_City_TX
		m_Pay_To_Address_State_TX = nPay_To_Address_State_TX
		m_Pay_To_Address_Zip_TX = nPay_To_Address_Zip_TX
		m_Pay_To_Address_Country = nPay_To_Address_Country
	End Sub
#End Region
	
#Region " Data Services properties/methods "
	
	''' <summary> This is a reference to the parent list that contains this business entity. </summary>
	Friend m_ParentList As LocalPOHeaderCollection
	''' <summary>
	''' Setting the list also hands its DBConn and LocalDBConn to this entity. On first use it
	''' registers the detail collection as well. Value must not be Nothing, because Value.DBConn is
	''' read unconditionally and would throw NullReferenceException.
	''' </summary>
	Public Property ParentList() As LocalPOHeaderCollection
		Get
			' Returns Nothing until a list is assigned. Because m_ParentList is Friend, code in
			' the same assembly can write it directly. That skips the SetDBConn and LocalSetDBConn
			' calls the setter makes.
			Return m_ParentList
		End Get
		Set(ByVal Value As LocalPOHeaderCollection)
			' The field is written before the connections are read. If Value is Nothing,
			' m_ParentList already holds Nothing when the next line throws.
			m_ParentList = Value
			' The list's DBConn is read once, at assignment time. This setter does not follow
			' later changes to the list's connection; it passes on only the value current at this
			' moment.
			SetDBConn(Value.DBConn)
			' LocalSetDBConn gets the list's LocalDBConn only after SetDBConn has returned. By
			' then the detail collection has been registered and the base has received DBConn.
			LocalSetDBConn(Value.LocalDBConn)
		End Set
	End Property

	''' <summary> Resets the Original(Old) values to the current values. </summary>
	Public Overrides Sub AcceptChanges()
		' After this method the Original* properties equal the current values. The m_Old values
		' are left alone, so a CancelEdit during an open edit still returns to the BeginEdit
		' snapshot, not to this accepted state. The snapshot is complete before
		' MyBase.AcceptChanges runs.
		m_OrgPO_ID = m_PO_ID
		' String fields copy the reference. A later setter call replaces the current field with a
		' new reference and leaves this m_Org copy unchanged, so OriginalPO_No_TX keeps the
		' accepted text.
		m_OrgPO_No_TX = m_PO_No_TX
		m_OrgVendor_ID = m_Vendor_ID
		m_OrgVendor_Name_TX = m_Vendor_Name_TX
		m_OrgVendor_Address_ID = m_Vendor_Address_ID
		m_OrgRef_PO_Sts_CD = m_Ref_PO_Sts_CD
		' Nullable(Of Date) is a value type, so this copies the date itself. A later PO_DT
		' assignment never alters OriginalPO_DT.
		m_OrgPO_DT = m_PO_DT
		m_OrgShip_DT = m_Ship_DT
		m_OrgCancel_DT = m_Cancel_DT
		m_OrgShip_Type_CD = m_Ship_Type_CD
		m_OrgNotes_TX = m_Notes_TX
		m_OrgShip_To_Warehouse_ID = m_Ship_To_Warehouse_ID
		m_OrgShip_To_Name_TX = m_Ship_To_Name_TX
		m_OrgShip_To_Address_ID = m_Ship_To_Address_ID
		m_OrgRef_Terms_ID = m_Ref_Terms_ID
		m_OrgPay_To_Vendor_ID = m_Pay_To_Vendor_ID
		m_OrgPay_To_Name_TX = m_Pay_To_Name_TX
		m_OrgPay_To_Address_ID = m_Pay_To_Address_ID
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgOwn_BY = m_Own_BY
		m_OrgVendor_Order_No_TX = m_Vendor_Order_No_TX
		m_OrgVendor_Account_TX = m_Vendor_Account_TX
		m_OrgUpdated_YN = m_Updated_YN
		m_OrgLocal_PO_ID = m_Local_PO_ID
		m_OrgVendor_Address_TX = m_Vendor_Address_TX
		m_OrgVendor_Address_City_TX = m_Vendor_Address_City_TX
		m_OrgVendor_Address_State_TX = m_Vendor_Address_State_TX
		m_OrgVendor_Address_Zip_TX = m_Vendor_Address_Zip_TX
		m_OrgVendor_Address_Country_TX = m_Vendor_Address_Country_TX
		m_OrgShip_To_Address_TX = m_Ship_To_Address_TX
		m_OrgShip_To_Address_City_TX = m_Ship_To_Address_City_TX
		m_OrgShip_To_Address_State_TX = m_Ship_To_Address_State_TX
		m_OrgShip_To_Address_Zip_TX = m_Ship_To_Address_Zip_TX
		m_OrgShip_To_Address_Country = m_Ship_To_Address_Country
		m_OrgPay_To_Address_TX = m_Pay_To_Address_TX
		m_OrgPay_To_Address_City_TX = m_Pay_To_Address_City_TX
		m_OrgPay_To_Address_State_TX = m_Pay_To_Address_State_TX
		m_OrgPay_To_Address_Zip_TX = m_Pay_To_Address_Zip_TX
		m_OrgPay_To_Address_Country = m_Pay_To_Address_Country
        ' This override does not check m_Editing. Accepting during an open edit still snapshots
        ' the current, edited values into m_Org, and MyBase.AcceptChanges runs after that.
        MyBase.AcceptChanges()
	End Sub

	''' <summary> Copies the current values to the old(original) values to save the state. </summary>
	Dim m_OldPO_ID As Nullable(Of Decimal)
	''' <summary>
	''' Dim at class level declares Private fields, the same access as the current and m_Org fields.
	''' These fields are written only by BeginEdit and read only by CancelEdit.
	''' </summary>
	Dim m_OldPO_No_TX As String
	Dim m_OldVendor_ID As Nullable(Of Decimal)
	Dim m_OldVendor_Name_TX As String
	Dim m_OldVendor_Address_ID As Nullable(Of Decimal)
	Dim m_OldRef_PO_Sts_CD As String
	Dim m_OldPO_DT As Nullable(Of Date)
	Dim m_OldShip_DT As Nullable(Of Date)
	Dim m_OldCancel_DT As Nullable(Of Date)
	Dim m_OldShip_Type_CD As String
	Dim m_OldNotes_TX As String
	Dim m_OldShip_To_Warehouse_ID As Nullable(Of Decimal)
	Dim m_OldShip_To_Name_TX As String
	Dim m_OldShip_To_Address_ID As Nullable(Of Decimal)
	Dim m_OldRef_Terms_ID As Nullable(Of Decimal)
	Dim m_OldPay_To_Vendor_ID As Nullable(Of Decimal)
	Dim m_OldPay_To_Name_TX As String
	Dim m_OldPay_To_Address_ID As Nullable(Of Decimal)
	Dim m_OldCreat_DT As Nullable(Of Date)
	Dim m_OldCreat_BY As String
	Dim m_OldMod_DT As Nullable(Of Date)
	Dim m_OldMod_BY As String
	Dim m_OldActiv_YN As String
	Dim m_OldOwn_BY As Nullable(Of Decimal)
	Dim m_OldVendor_Order_No_TX As String
	Dim m_OldVendor_Account_TX As String
	Dim m_OldUpdated_YN As String
	Dim m_OldLocal_PO_ID As String
	Dim m_OldVendor_Address_TX As String
	Dim m_OldVendor_Address_City_TX As String
	Dim m_OldVendor_Address_State_TX As String
	Dim m_OldVendor_Address_Zip_TX As String
	Dim m_OldVendor_Address_Country_TX As String
	Dim m_OldShip_To_Address_TX As String
	Dim m_OldShip_To_Address_City_TX As String
	Dim m_OldShip_To_Address_State_TX As String
	Dim m_OldShip_To_Address_Zip_TX As String
	Dim m_OldShip_To_Address_Country As String
	Dim m_OldPay_To_Address_TX As String
	Dim m_OldPay_To_Address_City_TX As String
	Dim m_OldPay_To_Address_State_TX As String
	Dim m_OldPay_To_Address_Zip_TX As String
	Dim m_OldPay_To_Address_Country As String

	''' <summary>
	''' Takes the m_Old snapshot only when no edit is open. Nested BeginEdit calls keep the first
	''' snapshot, so one CancelEdit returns to the state before the outermost BeginEdit. The m_Old
	''' values serve CancelEdit only and are separate from the m_Org values behind the Original*
	''' properties. Detail lines in LocalPODtls are not part of the snapshot.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not m_Editing Then
		' Worked example: with Notes_TX at "x", BeginEdit stores "x" here. Setting Notes_TX to "y"
		' and then calling AcceptChanges makes OriginalNotes_TX "y". A CancelEdit then restores
		' "x", so afterwards Notes_TX is "x" while OriginalNotes_TX still reads "y".
		m_OldPO_ID = m_PO_ID
		m_OldPO_No_TX = m_PO_No_TX
		m_OldVendor_ID = m_Vendor_ID
		m_OldVendor_Name_TX = m_Vendor_Name_TX
		m_OldVendor_Address_ID = m_Vendor_Address_ID
		m_OldRef_PO_Sts_CD = m_Ref_PO_Sts_CD
		m_OldPO_DT = m_PO_DT
		m_OldShip_DT = m_Ship_DT
		m_OldCancel_DT = m_Cancel_DT
		m_OldShip_Type_CD = m_Ship_Type_CD
		m_OldNotes_TX = m_Notes_TX
		m_OldShip_To_Warehouse_ID = m_Ship_To_Warehouse_ID
		m_OldShip_To_Name_TX = m_Ship_To_Name_TX
		m_OldShip_To_Address_ID = m_Ship_To_Address_ID
		m_OldRef_Terms_ID = m_Ref_Terms_ID
		m_OldPay_To_Vendor_ID = m_Pay_To_Vendor_ID
		m_OldPay_To_Name_TX = m_Pay_To_Name_TX
		m_OldPay_To_Address_ID = m_Pay_To_Address_ID
		m_OldCreat_DT = m_Creat_DT
		m_OldCreat_BY = m_Creat_BY
		m_OldMod_DT = m_Mod_DT
		m_OldMod_BY = m_Mod_BY
		m_OldActiv_YN = m_Activ_YN
		m_OldOwn_BY = m_Own_BY
		m_OldVendor_Order_No_TX = m_Vendor_Order_No_TX
		m_OldVendor_Account_TX = m_Vendor_Account_TX
		m_OldUpdated_YN = m_Updated_YN
		m_OldLocal_PO_ID = m_Local_PO_ID
		m_OldVendor_Address_TX = m_Vendor_Address_TX
		m_OldVendor_Address_City_TX = m_Vendor_Address_City_TX
		m_OldVendor_Address_State_TX = m_Vendor_Address_State_TX
		m_OldVendor_Address_Zip_TX = m_Vendor_Address_Zip_TX
		m_OldVendor_Address_Country_TX = m_Vendor_Address_Country_TX
		m_OldShip_To_Address_TX = m_Ship_To_Address_TX
		m_OldShip_To_Address_City_TX = m_Ship_To_Address_City_TX
		m_OldShip_To_Address_State_TX = m_Ship_To_Address_State_TX
		m_OldShip_To_Address_Zip_TX = m_Ship_To_Address_Zip_TX
		m_OldShip_To_Address_Country = m_Ship_To_Address_Country
		m_OldPay_To_Address_TX = m_Pay_To_Address_TX
		m_OldPay_To_Address_City_TX = m_Pay_To_Address_City_TX
		m_OldPay_To_Address_State_TX = m_Pay_To_Address_State_TX
		m_OldPay_To_Address_Zip_TX = m_Pay_To_Address_Zip_TX
		m_OldPay_To_Address_Country = m_Pay_To_Address_Country
		End If
		' The flag is set after the copy, so the snapshot is complete before the entity counts as
		' editing. No depth counter is kept: two BeginEdit calls followed by one CancelEdit leave
		' m_Editing False.
		m_Editing = True
	End Sub

	''' <summary> Copies the Old values back into the current values. </summary>
	Public Overrides Sub CancelEdit()
		' Restores by writing the fields directly, so NotifyPropertyChanged is never called for
		' the restored values. Detail lines in LocalPODtls are not restored.
		If m_Editing Then
		' The m_Old values are not cleared after restoring. They keep the snapshot until the next
		' BeginEdit made with no edit open overwrites them.
		m_PO_ID = m_OldPO_ID
		m_PO_No_TX = m_OldPO_No_TX
		m_Vendor_ID = m_OldVendor_ID
		m_Vendor_Name_TX = m_OldVendor_Name_TX
		m_Vendor_Address_ID = m_OldVendor_Address_ID
		m_Ref_PO_Sts_CD = m_OldRef_PO_Sts_CD
		m_PO_DT = m_OldPO_DT
		m_Ship_DT = m_OldShip_DT
		m_Cancel_DT = m_OldCancel_DT
		m_Ship_Type_CD = m_OldShip_Type_CD
		m_Notes_TX = m_OldNotes_TX
		m_Ship_To_Warehouse_ID = m_OldShip_To_Warehouse_ID
		m_Ship_To_Name_TX = m_OldShip_To_Name_TX
		m_Ship_To_Address_ID = m_OldShip_To_Address_ID
		m_Ref_Terms_ID = m_OldRef_Terms_ID
		m_Pay_To_Vendor_ID = m_OldPay_To_Vendor_ID
		m_Pay_To_Name_TX = m_OldPay_To_Name_TX
		m_Pay_To_Address_ID = m_OldPay_To_Address_ID
		m_Creat_DT = m_OldCreat_DT
		m_Creat_BY = m_OldCreat_BY
		m_Mod_DT = m_OldMod_DT
		m_Mod_BY = m_OldMod_BY
		m_Activ_YN = m_OldActiv_YN
		m_Own_BY = m_OldOwn_BY
		m_Vendor_Order_No_TX = m_OldVendor_Order_No_TX
		m_Vendor_Account_TX = m_OldVendor_Account_TX
		m_Updated_YN = m_OldUpdated_YN
		m_Local_PO_ID = m_OldLocal_PO_ID
		m_Vendor_Address_TX = m_OldVendor_Address_TX
		m_Vendor_Address_City_TX = m_OldVendor_Address_City_TX
		m_Vendor_Address_State_TX = m_OldVendor_Address_State_TX
		m_Vendor_Address_Zip_TX = m_OldVendor_Address_Zip_TX
		m_Vendor_Address_Country_TX = m_OldVendor_Address_Country_TX
		m_Ship_To_Address_TX = m_OldShip_To_Address_TX
		m_Ship_To_Address_City_TX = m_OldShip_To_Address_City_TX
		m_Ship_To_Address_State_TX = m_OldShip_To_Address_State_TX
		m_Ship_To_Address_Zip_TX = m_OldShip_To_Address_Zip_TX
		m_Ship_To_Address_Country = m_OldShip_To_Address_Country
		m_Pay_To_Address_TX = m_OldPay_To_Address_TX
		m_Pay_To_Address_City_TX = m_OldPay_To_Address_City_TX
		m_Pay_To_Address_State_TX = m_OldPay_To_Address_State_TX
		m_Pay_To_Address_Zip_TX = m_OldPay_To_Address_Zip_TX
		m_Pay_To_Address_Country = m_OldPay_To_Address_Country
		End If
		' This runs whether or not an edit was open. A new object that has a parent list is
		' removed from that list on every CancelEdit. Without a parent list nothing is removed.
		If m_NewObject And (Not m_ParentList Is Nothing) Then m_ParentList.Remove(Me)
		' Cleared last, so the next BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub

	Public Property PO_ID() As Nullable(Of Decimal)
		Get
			' Returns a Nullable equal to the field, or Nothing when the field is empty.
			If Not m_PO_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_PO_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Stores and notifies only on a real change: empty to a value, a value to empty, or
			' one value to a different one. Each case ends the setter. Nothing over Nothing, or a
			' value equal to the current one, does nothing. Equality is Decimal equality, which
			' ignores scale. For example, with the field at 1.0, setting 1.00 is not a change and
			' the field keeps 1.0. Every Nullable(Of Decimal) property below follows this rule.
			If Value.HasValue And (Not m_PO_ID.HasValue) Then m_PO_ID = Value : NotifyPropertyChanged("PO_ID") : Return
			' This case is reached when the field has a value and Value is Nothing. Storing Value
			' clears the field. For example, PO_ID 42 set to Nothing notifies once, and PO_ID then
			' reads Nothing.
			If m_PO_ID.HasValue And (Not Value.HasValue) Then m_PO_ID = Value : NotifyPropertyChanged("PO_ID") : Return
			' AndAlso ensures both sides have values before Equals runs. Nullable.Equals boxes
			' m_PO_ID and compares it as a Decimal. Setting 42 over 42 falls through with no
			' notification, while 42 to 43 stores 43 and notifies once.
			If Value.HasValue AndAlso m_PO_ID.HasValue AndAlso (Not Value.Equals(m_PO_ID)) Then m_PO_ID = Value : NotifyPropertyChanged("PO_ID")
		End Set
	End Property

	Public Property PO_No_TX() As String
		Get
			' Returns the stored reference without normalising it. An empty value can read as
			' Nothing or as "", depending on whether it came from a setter, a constructor argument
			' or CancelEdit.
			Return m_PO_No_TX
		End Get
		Set(ByVal Value As String)
			' Nothing and "" count as the same here. With the field at Nothing, setting "" does
			' nothing and the field stays Nothing; with the field at "", setting Nothing leaves
			' "". A field holding text that is set to "" or Nothing takes that exact value.
			' Non-empty values are compared with String.Equals, which is ordinal and
			' case-sensitive, so "ab" to "AB" is a change. Whitespace-only text counts as
			' non-empty. Every String property below follows this rule.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PO_No_TX) Then m_PO_No_TX = Value : NotifyPropertyChanged("PO_No_TX") : Return
			' This case is reached only when the field holds text and Value is Nothing or "". For
			' example, "P100" set to "" stores "". A later set to Nothing then does nothing and
			' leaves "".
			If Not String.IsNullOrEmpty(m_PO_No_TX) And String.IsNullOrEmpty(Value) Then m_PO_No_TX = Value : NotifyPropertyChanged("PO_No_TX") : Return
			' Value.Equals is called only after AndAlso has ruled out Nothing, so this line cannot
			' dereference a null Value. The property name passed to NotifyPropertyChanged is a
			' literal string. Renaming the property without changing the literal would keep
			' raising notifications under the old name.
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PO_No_TX) AndAlso (Not Value.Equals(m_PO_No_TX)) Then m_PO_No_TX = Value : NotifyPropertyChanged("PO_No_TX")
		End Set
	End Property

	''' <summary>
	''' Changing Vendor_ID raises only "Vendor_ID". Vendor_Name_TX, Vendor_Address_ID and the vendor
	''' address text keep their old values and raise nothing.
	''' </summary>
	Public Property Vendor_ID() As Nullable(Of Decimal)
		Get
			If Not m_Vendor_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' The first two checks use And, which evaluates both operands. The operands are plain
			' HasValue reads with no side effects, so the result matches what AndAlso would give.
			If Value.HasValue And (Not m_Vendor_ID.HasValue) Then m_Vendor_ID = Value : NotifyPropertyChanged("Vendor_ID") : Return
			If m_Vendor_ID.HasValue And (Not Value.HasValue) Then m_Vendor_ID = Value : NotifyPropertyChanged("Vendor_ID") : Return
			If Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso (Not Value.Equals(m_Vendor_ID)) Then m_Vendor_ID = Value : NotifyPropertyChanged("Vendor_ID")
		End Set
	End Property

	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then m_Vendor_Name_TX = Value : NotifyPropertyChanged("Vendor_Name_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Name_TX = Value : NotifyPropertyChanged("Vendor_Name_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso (Not Value.Equals(m_Vendor_Name_TX)) Then m_Vendor_Name_TX = Value : NotifyPropertyChanged("Vendor_Name_TX")
		End Set
	End Property

    ''' <summary>
    ''' Vendor_Address_ID is separate from the Vendor_Address_* text properties further down.
    ''' Setting it neither fills nor clears that text.
    ''' </summary>
    Public Property Vendor_Address_ID() As Nullable(Of Decimal)
		Get
            If Not m_Vendor_Address_ID.HasValue Then Return Nothing
            Return New Nullable(Of Decimal)(m_Vendor_Address_ID.Value)
		End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And (Not m_Vendor_Address_ID.HasValue) Then m_Vendor_Address_ID = Value : NotifyPropertyChanged("Vendor_Address_ID") : Return
            If m_Vendor_Address_ID.HasValue And (Not Value.HasValue) Then m_Vendor_Address_ID = Value : NotifyPropertyChanged("Vendor_Address_ID") : Return
            If Value.HasValue AndAlso m_Vendor_Address_ID.HasValue AndAlso (Not Value.Equals(m_Vendor_Address_ID)) Then m_Vendor_Address_ID = Value : NotifyPropertyChanged("Vendor_Address_ID")
		End Set
	End Property

	''' <summary>
	''' Any non-empty code is accepted; no list of allowed codes is checked here. The comparison is
	''' ordinal, so "o" and "O" are different codes, and switching between them notifies.
	''' </summary>
	Public Property Ref_PO_Sts_CD() As String
		Get
			Return m_Ref_PO_Sts_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_PO_Sts_CD) Then m_Ref_PO_Sts_CD = Value : NotifyPropertyChanged("Ref_PO_Sts_CD") : Return
			If Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) And String.IsNullOrEmpty(Value) Then m_Ref_PO_Sts_CD = Value : NotifyPropertyChanged("Ref_PO_Sts_CD") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) AndAlso (Not Value.Equals(m_Ref_PO_Sts_CD)) Then m_Ref_PO_Sts_CD = Value : NotifyPropertyChanged("Ref_PO_Sts_CD")
		End Set
	End Property

	Public Property PO_DT() As Nullable(Of Date)
		Get
			If Not m_PO_DT.HasValue Then Return Nothing
			Return New Nullable(Of Date)(m_PO_DT.Value)
		End Get
		Set(ByVal Value As Nullable(Of Date))
			' Same three cases as the Decimal properties. DateTime equality compares ticks only
			' and ignores Kind. Setting the same tick value with a different Kind is not a change,
			' and the field keeps its old Kind. Ship_DT, Cancel_DT, Creat_DT and Mod_DT behave the
			' same way.
			If Value.HasValue And (Not m_PO_DT.HasValue) Then m_PO_DT = Value : NotifyPropertyChanged("PO_DT") : Return
			If m_PO_DT.HasValue And (Not Value.HasValue) Then m_PO_DT = Value : NotifyPropertyChanged("PO_DT") : Return
			If Value.HasValue AndAlso m_PO_DT.HasValue AndAlso (Not Value.Equals(m_PO_DT)) Then m_PO_DT = Value : NotifyPropertyChanged("PO_DT")
		End Set
	End Property

	Public Property Ship_DT() As Nullable(Of Date)
		Get
			If Not m_Ship_DT.HasValue Then Return Nothing
			Return New Nullable(Of Date)(m_Ship_DT.Value)
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If Value.HasValue And (Not m_Ship_DT.HasValue) Then m_Ship_DT = Value : NotifyPropertyChanged("Ship_DT") : Return
			If m_Ship_DT.HasValue And (Not Value.HasValue) Then m_Ship_DT = Value : NotifyPropertyChanged("Ship_DT") : Return
			If Value.HasValue AndAlso m_Ship_DT.HasValue AndAlso (Not Value.Equals(m_Ship_DT)) Then m_Ship_DT = Value : NotifyPropertyChanged("Ship_DT")
		End Set
	End Property

	Public Property Cancel_DT() As Nullable(Of Date)
		Get
			If Not m_Cancel_DT.HasValue Then Return Nothing
			Return New Nullable(Of Date)(m_Cancel_DT.Value)
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If Value.HasValue And (Not m_Cancel_DT.HasValue) Then m_Cancel_DT = Value : NotifyPropertyChanged("Cancel_DT") : Return
			If m_Cancel_DT.HasValue And (Not Value.HasValue) Then m_Cancel_DT = Value : NotifyPropertyChanged("Cancel_DT") : Return
			If Value.HasValue AndAlso m_Cancel_DT.HasValue AndAlso (Not Value.Equals(m_Cancel_DT)) Then m_Cancel_DT = Value : NotifyPropertyChanged("Cancel_DT")
		End Set
	End Property

	''' <summary>
	''' Ship_Type_CD follows the same string rule with no check against allowed codes. A code made
	''' only of spaces counts as non-empty and is stored.
	''' </summary>
	Public Property Ship_Type_CD() As String
		Get
			Return m_Ship_Type_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_Type_CD) Then m_Ship_Type_CD = Value : NotifyPropertyChanged("Ship_Type_CD") : Return
			If Not String.IsNullOrEmpty(m_Ship_Type_CD) And String.IsNullOrEmpty(Value) Then m_Ship_Type_CD = Value : NotifyPropertyChanged("Ship_Type_CD") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_Type_CD) AndAlso (Not Value.Equals(m_Ship_Type_CD)) Then m_Ship_Type_CD = Value : NotifyPropertyChanged("Ship_Type_CD")
		End Set
	End Property

	''' <summary>
	''' Notes_TX has no length limit and no trimming here. "a " and "a" differ, so adding or
	''' removing trailing spaces is stored as a change.
	''' </summary>
	Public Property Notes_TX() As String
		Get
			Return m_Notes_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Notes_TX) Then m_Notes_TX = Value : NotifyPropertyChanged("Notes_TX") : Return
			If Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(Value) Then m_Notes_TX = Value : NotifyPropertyChanged("Notes_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso (Not Value.Equals(m_Notes_TX)) Then m_Notes_TX = Value : NotifyPropertyChanged("Notes_TX")
		End Set
	End Property

	''' <summary>
	''' The warehouse id is independent of Ship_To_Name_TX and Ship_To_Address_ID. Assigning it
	''' changes only this field and raises only "Ship_To_Warehouse_ID".
	''' </summary>
	Public Property Ship_To_Warehouse_ID() As Nullable(Of Decimal)
		Get
			If Not m_Ship_To_Warehouse_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Ship_To_Warehouse_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And (Not m_Ship_To_Warehouse_ID.HasValue) Then m_Ship_To_Warehouse_ID = Value : NotifyPropertyChanged("Ship_To_Warehouse_ID") : Return
			If m_Ship_To_Warehouse_ID.HasValue And (Not Value.HasValue) Then m_Ship_To_Warehouse_ID = Value : NotifyPropertyChanged("Ship_To_Warehouse_ID") : Return
			If Value.HasValue AndAlso m_Ship_To_Warehouse_ID.HasValue AndAlso (Not Value.Equals(m_Ship_To_Warehouse_ID)) Then m_Ship_To_Warehouse_ID = Value : NotifyPropertyChanged("Ship_To_Warehouse_ID")
		End Set
	End Property

	Public Property Ship_To_Name_TX() As String
		Get
			Return m_Ship_To_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Name_TX) Then m_Ship_To_Name_TX = Value : NotifyPropertyChanged("Ship_To_Name_TX") : Return
			If Not String.IsNullOrEmpty(m_Ship_To_Name_TX) And String.IsNullOrEmpty(Value) Then m_Ship_To_Name_TX = Value : NotifyPropertyChanged("Ship_To_Name_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Name_TX) AndAlso (Not Value.Equals(m_Ship_To_Name_TX)) Then m_Ship_To_Name_TX = Value : NotifyPropertyChanged("Ship_To_Name_TX")
		End Set
	End Property

    Public Property Ship_To_Address_ID() As Nullable(Of Decimal)
		Get
            If Not m_Ship_To_Address_ID.HasValue Then Return Nothing
            Return New Nullable(Of Decimal)(m_Ship_To_Address_ID.Value)
		End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And (Not m_Ship_To_Address_ID.HasValue) Then m_Ship_To_Address_ID = Value : NotifyPropertyChanged("Ship_To_Address_ID") : Return
            If m_Ship_To_Address_ID.HasValue And (Not Value.HasValue) Then m_Ship_To_Address_ID = Value : NotifyPropertyChanged("Ship_To_Address_ID") : Return
            If Value.HasValue AndAlso m_Ship_To_Address_ID.HasValue AndAlso (Not Value.Equals(m_Ship_To_Address_ID)) Then m_Ship_To_Address_ID = Value : NotifyPropertyChanged("Ship_To_Address_ID")
		End Set
	End Property

	''' <summary>
	''' Ref_Terms_ID is stored exactly as given. This class does not look up or check the terms the
	''' id refers to.
	''' </summary>
	Public Property Ref_Terms_ID() As Nullable(Of Decimal)
		Get
			If Not m_Ref_Terms_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Ref_Terms_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And (Not m_Ref_Terms_ID.HasValue) Then m_Ref_Terms_ID = Value : NotifyPropertyChanged("Ref_Terms_ID") : Return
			If m_Ref_Terms_ID.HasValue And (Not Value.HasValue) Then m_Ref_Terms_ID = Value : NotifyPropertyChanged("Ref_Terms_ID") : Return
			If Value.HasValue AndAlso m_Ref_Terms_ID.HasValue AndAlso (Not Value.Equals(m_Ref_Terms_ID)) Then m_Ref_Terms_ID = Value : NotifyPropertyChanged("Ref_Terms_ID")
		End Set
	End Property

	''' <summary>
	''' No code here fills Pay_To_Vendor_ID from Vendor_ID or copies the pay-to name and address
	''' from the vendor fields. Each pay-to field changes only when it is assigned directly.
	''' </summary>
	Public Property Pay_To_Vendor_ID() As Nullable(Of Decimal)
		Get
			If Not m_Pay_To_Vendor_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Pay_To_Vendor_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And (Not m_Pay_To_Vendor_ID.HasValue) Then m_Pay_To_Vendor_ID = Value : NotifyPropertyChanged("Pay_To_Vendor_ID") : Return
			If m_Pay_To_Vendor_ID.HasValue And (Not Value.HasValue) Then m_Pay_To_Vendor_ID = Value : NotifyPropertyChanged("Pay_To_Vendor_ID") : Return
			If Value.HasValue AndAlso m_Pay_To_Vendor_ID.HasValue AndAlso (Not Value.Equals(m_Pay_To_Vendor_ID)) Then m_Pay_To_Vendor_ID = Value : NotifyPropertyChanged("Pay_To_Vendor_ID")
		End Set
	End Property

	Public Property Pay_To_Name_TX() As String
		Get
			Return m_Pay_To_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Name_TX) Then m_Pay_To_Name_TX = Value : NotifyPropertyChanged("Pay_To_Name_TX") : Return
			If Not String.IsNullOrEmpty(m_Pay_To_Name_TX) And String.IsNullOrEmpty(Value) Then m_Pay_To_Name_TX = Value : NotifyPropertyChanged("Pay_To_Name_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Name_TX) AndAlso (Not Value.Equals(m_Pay_To_Name_TX)) Then m_Pay_To_Name_TX = Value : NotifyPropertyChanged("Pay_To_Name_TX")
		End Set
	End Property

	Public Property Pay_To_Address_ID() As Nullable(Of Decimal)
		Get
			If Not m_Pay_To_Address_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Pay_To_Address_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And (Not m_Pay_To_Address_ID.HasValue) Then m_Pay_To_Address_ID = Value : NotifyPropertyChanged("Pay_To_Address_ID") : Return
			If m_Pay_To_Address_ID.HasValue And (Not Value.HasValue) Then m_Pay_To_Address_ID = Value : NotifyPropertyChanged("Pay_To_Address_ID") : Return
			If Value.HasValue AndAlso m_Pay_To_Address_ID.HasValue AndAlso (Not Value.Equals(m_Pay_To_Address_ID)) Then m_Pay_To_Address_ID = Value : NotifyPropertyChanged("Pay_To_Address_ID")
		End Set
	End Property

	''' <summary>
	''' The class never sets Creat_DT itself. A header built with New() has no creation date until a
	''' caller assigns one, and GetClone copies the source's date unchanged.
	''' </summary>
	Public Property Creat_DT() As Nullable(Of Date)
		Get
			If Not m_Creat_DT.HasValue Then Return Nothing
			Return New Nullable(Of Date)(m_Creat_DT.Value)
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If Value.HasValue And (Not m_Creat_DT.HasValue) Then m_Creat_DT = Value : NotifyPropertyChanged("Creat_DT") : Return
			If m_Creat_DT.HasValue And (Not Value.HasValue) Then m_Creat_DT = Value : NotifyPropertyChanged("Creat_DT") : Return
			If Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso (Not Value.Equals(m_Creat_DT)) Then m_Creat_DT = Value : NotifyPropertyChanged("Creat_DT")
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then m_Creat_BY = Value : NotifyPropertyChanged("Creat_BY") : Return
			If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then m_Creat_BY = Value : NotifyPropertyChanged("Creat_BY") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso (Not Value.Equals(m_Creat_BY)) Then m_Creat_BY = Value : NotifyPropertyChanged("Creat_BY")
		End Set
	End Property

	''' <summary>
	''' Mod_DT is not refreshed when other properties change. Only an explicit assignment of a
	''' different date moves it.
	''' </summary>
	Public Property Mod_DT() As Nullable(Of Date)
		Get
			If Not m_Mod_DT.HasValue Then Return Nothing
			Return New Nullable(Of Date)(m_Mod_DT.Value)
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If Value.HasValue And (Not m_Mod_DT.HasValue) Then m_Mod_DT = Value : NotifyPropertyChanged("Mod_DT") : Return
			If m_Mod_DT.HasValue And (Not Value.HasValue) Then m_Mod_DT = Value : NotifyPropertyChanged("Mod_DT") : Return
			If Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso (Not Value.Equals(m_Mod_DT)) Then m_Mod_DT = Value : NotifyPropertyChanged("Mod_DT")
		End Set
	End Property

	''' <summary>
	''' Mod_BY accepts any text, with the ordinal comparison, so "Admin" to "admin" counts as a
	''' change.
	''' </summary>
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then m_Mod_BY = Value : NotifyPropertyChanged("Mod_BY") : Return
			If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then m_Mod_BY = Value : NotifyPropertyChanged("Mod_BY") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso (Not Value.Equals(m_Mod_BY)) Then m_Mod_BY = Value : NotifyPropertyChanged("Mod_BY")
		End Set
	End Property

	''' <summary>
	''' LoadDefaults sets this to "Y". The setter accepts any string; it does not limit the value to
	''' "Y" or "N".
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then m_Activ_YN = Value : NotifyPropertyChanged("Activ_YN") : Return
			If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then m_Activ_YN = Value : NotifyPropertyChanged("Activ_YN") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso (Not Value.Equals(m_Activ_YN)) Then m_Activ_YN = Value : NotifyPropertyChanged("Activ_YN")
		End Set
	End Property

	''' <summary>
	''' Own_BY is compared as a Decimal, so 7 and 7.0 count as equal, and the field keeps whichever
	''' value it held first.
	''' </summary>
	Public Property Own_BY() As Nullable(Of Decimal)
		Get
			If Not m_Own_BY.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Own_BY.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And (Not m_Own_BY.HasValue) Then m_Own_BY = Value : NotifyPropertyChanged("Own_BY") : Return
			If m_Own_BY.HasValue And (Not Value.HasValue) Then m_Own_BY = Value : NotifyPropertyChanged("Own_BY") : Return
			If Value.HasValue AndAlso m_Own_BY.HasValue AndAlso (Not Value.Equals(m_Own_BY)) Then m_Own_BY = Value : NotifyPropertyChanged("Own_BY")
		End Set
	End Property

	''' <summary>
	''' Vendor_Order_No_TX and Vendor_Account_TX are free text under the shared string rule. Neither
	''' is checked against Vendor_ID or against each other.
	''' </summary>
	Public Property Vendor_Order_No_TX() As String
		Get
			Return m_Vendor_Order_No_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Order_No_TX) Then m_Vendor_Order_No_TX = Value : NotifyPropertyChanged("Vendor_Order_No_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Order_No_TX = Value : NotifyPropertyChanged("Vendor_Order_No_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) AndAlso (Not Value.Equals(m_Vendor_Order_No_TX)) Then m_Vendor_Order_No_TX = Value : NotifyPropertyChanged("Vendor_Order_No_TX")
		End Set
	End Property

	Public Property Vendor_Account_TX() As String
		Get
			Return m_Vendor_Account_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Account_TX) Then m_Vendor_Account_TX = Value : NotifyPropertyChanged("Vendor_Account_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Account_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Account_TX = Value : NotifyPropertyChanged("Vendor_Account_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Account_TX) AndAlso (Not Value.Equals(m_Vendor_Account_TX)) Then m_Vendor_Account_TX = Value : NotifyPropertyChanged("Vendor_Account_TX")
		End Set
	End Property

	''' <summary>
	''' LoadDefaults sets this to "N". The setter accepts any string; it does not limit the value to
	''' "Y" or "N".
	''' </summary>
	Public Property Updated_YN() As String
		Get
			Return m_Updated_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Updated_YN) Then m_Updated_YN = Value : NotifyPropertyChanged("Updated_YN") : Return
			If Not String.IsNullOrEmpty(m_Updated_YN) And String.IsNullOrEmpty(Value) Then m_Updated_YN = Value : NotifyPropertyChanged("Updated_YN") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Updated_YN) AndAlso (Not Value.Equals(m_Updated_YN)) Then m_Updated_YN = Value : NotifyPropertyChanged("Updated_YN")
		End Set
	End Property

	''' <summary>
	''' PkId returns this string, not PO_ID. It can be Nothing or "" on an entity that has no local
	''' id yet, and the setter treats those two alike.
	''' </summary>
	Public Property Local_PO_ID() As String
		Get
			Return m_Local_PO_ID
		End Get
		Set(ByVal Value As String)
			' Changing Local_PO_ID changes PkId. For example, "L1" to "L2" stores "L2" and raises
			' only "Local_PO_ID". Setting "" over "L1" leaves the entity with an empty key.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Local_PO_ID) Then m_Local_PO_ID = Value : NotifyPropertyChanged("Local_PO_ID") : Return
			If Not String.IsNullOrEmpty(m_Local_PO_ID) And String.IsNullOrEmpty(Value) Then m_Local_PO_ID = Value : NotifyPropertyChanged("Local_PO_ID") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Local_PO_ID) AndAlso (Not Value.Equals(m_Local_PO_ID)) Then m_Local_PO_ID = Value : NotifyPropertyChanged("Local_PO_ID")
		End Set
	End Property

	''' <summary>
	''' The Vendor_Address_* text fields are not derived from Vendor_Address_ID. Each one is set on
	''' its own, and clearing the id leaves this text in place.
	''' </summary>
	Public Property Vendor_Address_TX() As String
		Get
			Return m_Vendor_Address_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_TX) Then m_Vendor_Address_TX = Value : NotifyPropertyChanged("Vendor_Address_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Address_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Address_TX = Value : NotifyPropertyChanged("Vendor_Address_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_TX) AndAlso (Not Value.Equals(m_Vendor_Address_TX)) Then m_Vendor_Address_TX = Value : NotifyPropertyChanged("Vendor_Address_TX")
		End Set
	End Property

	Public Property Vendor_Address_City_TX() As String
		Get
			Return m_Vendor_Address_City_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_City_TX) Then m_Vendor_Address_City_TX = Value : NotifyPropertyChanged("Vendor_Address_City_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Address_City_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Address_City_TX = Value : NotifyPropertyChanged("Vendor_Address_City_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_City_TX) AndAlso (Not Value.Equals(m_Vendor_Address_City_TX)) Then m_Vendor_Address_City_TX = Value : NotifyPropertyChanged("Vendor_Address_City_TX")
		End Set
	End Property

	Public Property Vendor_Address_State_TX() As String
		Get
			Return m_Vendor_Address_State_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_State_TX) Then m_Vendor_Address_State_TX = Value : NotifyPropertyChanged("Vendor_Address_State_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Address_State_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Address_State_TX = Value : NotifyPropertyChanged("Vendor_Address_State_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_State_TX) AndAlso (Not Value.Equals(m_Vendor_Address_State_TX)) Then m_Vendor_Address_State_TX = Value : NotifyPropertyChanged("Vendor_Address_State_TX")
		End Set
	End Property

	Public Property Vendor_Address_Zip_TX() As String
		Get
			Return m_Vendor_Address_Zip_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) Then m_Vendor_Address_Zip_TX = Value : NotifyPropertyChanged("Vendor_Address_Zip_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Address_Zip_TX = Value : NotifyPropertyChanged("Vendor_Address_Zip_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) AndAlso (Not Value.Equals(m_Vendor_Address_Zip_TX)) Then m_Vendor_Address_Zip_TX = Value : NotifyPropertyChanged("Vendor_Address_Zip_TX")
		End Set
	End Property

	Public Property Vendor_Address_Country_TX() As String
		Get
			Return m_Vendor_Address_Country_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_Country_TX) Then m_Vendor_Address_Country_TX = Value : NotifyPropertyChanged("Vendor_Address_Country_TX") : Return
			If Not String.IsNullOrEmpty(m_Vendor_Address_Country_TX) And String.IsNullOrEmpty(Value) Then m_Vendor_Address_Country_TX = Value : NotifyPropertyChanged("Vendor_Address_Country_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_Country_TX) AndAlso (Not Value.Equals(m_Vendor_Address_Country_TX)) Then m_Vendor_Address_Country_TX = Value : NotifyPropertyChanged("Vendor_Address_Country_TX")
		End Set
	End Property

	Public Property Ship_To_Address_TX() As String
		Get
			Return m_Ship_To_Address_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_TX) Then m_Ship_To_Address_TX = Value : NotifyPropertyChanged("Ship_To_Address_TX") : Return
			If Not String.IsNullOrEmpty(m_Ship_To_Address_TX) And String.IsNullOrEmpty(Value) Then m_Ship_To_Address_TX = Value : NotifyPropertyChanged("Ship_To_Address_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_TX) AndAlso (Not Value.Equals(m_Ship_To_Address_TX)) Then m_Ship_To_Address_TX = Value : NotifyPropertyChanged("Ship_To_Address_TX")
		End Set
	End Property

	Public Property Ship_To_Address_City_TX() As String
		Get
			Return m_Ship_To_Address_City_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_City_TX) Then m_Ship_To_Address_City_TX = Value : NotifyPropertyChanged("Ship_To_Address_City_TX") : Return
			If Not String.IsNullOrEmpty(m_Ship_To_Address_City_TX) And String.IsNullOrEmpty(Value) Then m_Ship_To_Address_City_TX = Value : NotifyPropertyChanged("Ship_To_Address_City_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_City_TX) AndAlso (Not Value.Equals(m_Ship_To_Address_City_TX)) Then m_Ship_To_Address_City_TX = Value : NotifyPropertyChanged("Ship_To_Address_City_TX")
		End Set
	End Property

	Public Property Ship_To_Address_State_TX() As String
		Get
			Return m_Ship_To_Address_State_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_State_TX) Then m_Ship_To_Address_State_TX = Value : NotifyPropertyChanged("Ship_To_Address_State_TX") : Return
			If Not String.IsNullOrEmpty(m_Ship_To_Address_State_TX) And String.IsNullOrEmpty(Value) Then m_Ship_To_Address_State_TX = Value : NotifyPropertyChanged("Ship_To_Address_State_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_State_TX) AndAlso (Not Value.Equals(m_Ship_To_Address_State_TX)) Then m_Ship_To_Address_State_TX = Value : NotifyPropertyChanged("Ship_To_Address_State_TX")
		End Set
	End Property

	Public Property Ship_To_Address_Zip_TX() As String
		Get
			Return m_Ship_To_Address_Zip_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) Then m_Ship_To_Address_Zip_TX = Value : NotifyPropertyChanged("Ship_To_Address_Zip_TX") : Return
			If Not String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) And String.IsNullOrEmpty(Value) Then m_Ship_To_Address_Zip_TX = Value : NotifyPropertyChanged("Ship_To_Address_Zip_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) AndAlso (Not Value.Equals(m_Ship_To_Address_Zip_TX)) Then m_Ship_To_Address_Zip_TX = Value : NotifyPropertyChanged("Ship_To_Address_Zip_TX")
		End Set
	End Property

	''' <summary>
	''' The property name and the notification string are both Ship_To_Address_Country, without _TX.
	''' Code binding to this field by name has to use that spelling.
	''' </summary>
	Public Property Ship_To_Address_Country() As String
		Get
			Return m_Ship_To_Address_Country
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_Country) Then m_Ship_To_Address_Country = Value : NotifyPropertyChanged("Ship_To_Address_Country") : Return
			If Not String.IsNullOrEmpty(m_Ship_To_Address_Country) And String.IsNullOrEmpty(Value) Then m_Ship_To_Address_Country = Value : NotifyPropertyChanged("Ship_To_Address_Country") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_Country) AndAlso (Not Value.Equals(m_Ship_To_Address_Country)) Then m_Ship_To_Address_Country = Value : NotifyPropertyChanged("Ship_To_Address_Country")
		End Set
	End Property

	Public Property Pay_To_Address_TX() As String
		Get
			Return m_Pay_To_Address_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_TX) Then m_Pay_To_Address_TX = Value : NotifyPropertyChanged("Pay_To_Address_TX") : Return
			If Not String.IsNullOrEmpty(m_Pay_To_Address_TX) And String.IsNullOrEmpty(Value) Then m_Pay_To_Address_TX = Value : NotifyPropertyChanged("Pay_To_Address_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_TX) AndAlso (Not Value.Equals(m_Pay_To_Address_TX)) Then m_Pay_To_Address_TX = Value : NotifyPropertyChanged("Pay_To_Address_TX")
		End Set
	End Property

	Public Property Pay_To_Address_City_TX() As String
		Get
			Return m_Pay_To_Address_City_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_City_TX) Then m_Pay_To_Address_City_TX = Value : NotifyPropertyChanged("Pay_To_Address_City_TX") : Return
			If Not String.IsNullOrEmpty(m_Pay_To_Address_City_TX) And String.IsNullOrEmpty(Value) Then m_Pay_To_Address_City_TX = Value : NotifyPropertyChanged("Pay_To_Address_City_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_City_TX) AndAlso (Not Value.Equals(m_Pay_To_Address_City_TX)) Then m_Pay_To_Address_City_TX = Value : NotifyPropertyChanged("Pay_To_Address_City_TX")
		End Set
	End Property

	Public Property Pay_To_Address_State_TX() As String
		Get
			Return m_Pay_To_Address_State_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_State_TX) Then m_Pay_To_Address_State_TX = Value : NotifyPropertyChanged("Pay_To_Address_State_TX") : Return
			If Not String.IsNullOrEmpty(m_Pay_To_Address_State_TX) And String.IsNullOrEmpty(Value) Then m_Pay_To_Address_State_TX = Value : NotifyPropertyChanged("Pay_To_Address_State_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_State_TX) AndAlso (Not Value.Equals(m_Pay_To_Address_State_TX)) Then m_Pay_To_Address_State_TX = Value : NotifyPropertyChanged("Pay_To_Address_State_TX")
		End Set
	End Property

	Public Property Pay_To_Address_Zip_TX() As String
		Get
			Return m_Pay_To_Address_Zip_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) Then m_Pay_To_Address_Zip_TX = Value : NotifyPropertyChanged("Pay_To_Address_Zip_TX") : Return
			If Not String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) And String.IsNullOrEmpty(Value) Then m_Pay_To_Address_Zip_TX = Value : NotifyPropertyChanged("Pay_To_Address_Zip_TX") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) AndAlso (Not Value.Equals(m_Pay_To_Address_Zip_TX)) Then m_Pay_To_Address_Zip_TX = Value : NotifyPropertyChanged("Pay_To_Address_Zip_TX")
		End Set
	End Property

	''' <summary>
	''' This name also has no _TX suffix, matching its field, its m_Old and m_Org copies, and its
	''' constructor parameter.
	''' </summary>
	Public Property Pay_To_Address_Country() As String
		Get
			Return m_Pay_To_Address_Country
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_Country) Then m_Pay_To_Address_Country = Value : NotifyPropertyChanged("Pay_To_Address_Country") : Return
			If Not String.IsNullOrEmpty(m_Pay_To_Address_Country) And String.IsNullOrEmpty(Value) Then m_Pay_To_Address_Country = Value : NotifyPropertyChanged("Pay_To_Address_Country") : Return
			If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_Country) AndAlso (Not Value.Equals(m_Pay_To_Address_Country)) Then m_Pay_To_Address_Country = Value : NotifyPropertyChanged("Pay_To_Address_Country")
		End Set
	End Property

	''' <summary>
	''' Accepted-state snapshot, written only by AcceptChanges. BeginEdit, CancelEdit, the property
	''' setters, the full constructor and GetClone never change it. Every value stays Nothing until
	''' AcceptChanges first runs.
	''' </summary>
	Private m_OrgPO_ID As Nullable(Of Decimal)
	Private m_OrgPO_No_TX As String
	Private m_OrgVendor_ID As Nullable(Of Decimal)
	Private m_OrgVendor_Name_TX As String
	Private m_OrgVendor_Address_ID As Nullable(Of Decimal)
	Private m_OrgRef_PO_Sts_CD As String
	Private m_OrgPO_DT As Nullable(Of Date)
	Private m_OrgShip_DT As Nullable(Of Date)
	Private m_OrgCancel_DT As Nullable(Of Date)
	Private m_OrgShip_Type_CD As String
	Private m_OrgNotes_TX As String
	Private m_OrgShip_To_Warehouse_ID As Nullable(Of Decimal)
	Private m_OrgShip_To_Name_TX As String
	Private m_OrgShip_To_Address_ID As Nullable(Of Decimal)
	Private m_OrgRef_Terms_ID As Nullable(Of Decimal)
	Private m_OrgPay_To_Vendor_ID As Nullable(Of Decimal)
	Private m_OrgPay_To_Name_TX As String
	Private m_OrgPay_To_Address_ID As Nullable(Of Decimal)
	Private m_OrgCreat_DT As Nullable(Of Date)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of Date)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgOwn_BY As Nullable(Of Decimal)
	Private m_OrgVendor_Order_No_TX As String
	Private m_OrgVendor_Account_TX As String
	Private m_OrgUpdated_YN As String
	Private m_OrgLocal_PO_ID As String
	Private m_OrgVendor_Address_TX As String
	Private m_OrgVendor_Address_City_TX As String
	Private m_OrgVendor_Address_State_TX As String
	Private m_OrgVendor_Address_Zip_TX As String
	Private m_OrgVendor_Address_Country_TX As String
	Private m_OrgShip_To_Address_TX As String
	Private m_OrgShip_To_Address_City_TX As String
	Private m_OrgShip_To_Address_State_TX As String
	Private m_OrgShip_To_Address_Zip_TX As String
	Private m_OrgShip_To_Address_Country As String
	Private m_OrgPay_To_Address_TX As String
	Private m_OrgPay_To_Address_City_TX As String
	Private m_OrgPay_To_Address_State_TX As String
	Private m_OrgPay_To_Address_Zip_TX As String
	Private m_OrgPay_To_Address_Country As String

	''' <summary>
	''' Returns the value as of the last AcceptChanges, or Nothing before the first one. Comparing
	''' it with PO_ID shows whether the field changed since then. All Original* properties below
	''' work the same way.
	''' </summary>
	Public ReadOnly Property OriginalPO_ID() As Nullable(Of Decimal)
		Get
			' Returns the field directly rather than building a new Nullable as the current-value
			' getters do. The value returned is the same.
			Return m_OrgPO_ID
		End Get
	End Property

	''' <summary>
	''' The VB = operator treats Nothing and "" as equal when comparing strings, while String.Equals
	''' does not. Comparing OriginalPO_No_TX with PO_No_TX by String.Equals can therefore report a
	''' change where = reports none.
	''' </summary>
	Public ReadOnly Property OriginalPO_No_TX() As String
		Get
			Return m_OrgPO_No_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgVendor_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
			Return m_OrgVendor_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Address_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgVendor_Address_ID
		End Get
	End Property

	Public ReadOnly Property OriginalRef_PO_Sts_CD() As String
		Get
			Return m_OrgRef_PO_Sts_CD
		End Get
	End Property

	''' <summary>
	''' In VB, = between two Nullable(Of Date) values gives Nothing when either side is Nothing, and
	''' If treats that as False. For example, OriginalPO_DT and PO_DT both empty do not test equal
	''' with =. Nullable.Equals reports them equal.
	''' </summary>
	Public ReadOnly Property OriginalPO_DT() As Nullable(Of Date)
		Get
			Return m_OrgPO_DT
		End Get
	End Property

	Public ReadOnly Property OriginalShip_DT() As Nullable(Of Date)
		Get
			Return m_OrgShip_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCancel_DT() As Nullable(Of Date)
		Get
			Return m_OrgCancel_DT
		End Get
	End Property

	Public ReadOnly Property OriginalShip_Type_CD() As String
		Get
			Return m_OrgShip_Type_CD
		End Get
	End Property

	Public ReadOnly Property OriginalNotes_TX() As String
		Get
			Return m_OrgNotes_TX
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Warehouse_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgShip_To_Warehouse_ID
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Name_TX() As String
		Get
			Return m_OrgShip_To_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Address_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgShip_To_Address_ID
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Terms_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgRef_Terms_ID
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Vendor_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgPay_To_Vendor_ID
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Name_TX() As String
		Get
			Return m_OrgPay_To_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Address_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgPay_To_Address_ID
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalOwn_BY() As Nullable(Of Decimal)
		Get
			Return m_OrgOwn_BY
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Order_No_TX() As String
		Get
			Return m_OrgVendor_Order_No_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Account_TX() As String
		Get
			Return m_OrgVendor_Account_TX
		End Get
	End Property

	Public ReadOnly Property OriginalUpdated_YN() As String
		Get
			Return m_OrgUpdated_YN
		End Get
	End Property

	''' <summary>
	''' PkId reads the current Local_PO_ID, not this value. After Local_PO_ID changes and before
	''' AcceptChanges, this property still holds the previous key, so a lookup by the old key has to
	''' use it.
	''' </summary>
	Public ReadOnly Property OriginalLocal_PO_ID() As String
		Get
			Return m_OrgLocal_PO_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Address_TX() As String
		Get
			Return m_OrgVendor_Address_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Address_City_TX() As String
		Get
			Return m_OrgVendor_Address_City_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Address_State_TX() As String
		Get
			Return m_OrgVendor_Address_State_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Address_Zip_TX() As String
		Get
			Return m_OrgVendor_Address_Zip_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Address_Country_TX() As String
		Get
			Return m_OrgVendor_Address_Country_TX
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Address_TX() As String
		Get
			Return m_OrgShip_To_Address_TX
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Address_City_TX() As String
		Get
			Return m_OrgShip_To_Address_City_TX
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Address_State_TX() As String
		Get
			Return m_OrgShip_To_Address_State_TX
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Address_Zip_TX() As String
		Get
			Return m_OrgShip_To_Address_Zip_TX
		End Get
	End Property

	Public ReadOnly Property OriginalShip_To_Address_Country() As String
		Get
			Return m_OrgShip_To_Address_Country
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Address_TX() As String
		Get
			Return m_OrgPay_To_Address_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Address_City_TX() As String
		Get
			Return m_OrgPay_To_Address_City_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Address_State_TX() As String
		Get
			Return m_OrgPay_To_Address_State_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Address_Zip_TX() As String
		Get
			Return m_OrgPay_To_Address_Zip_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPay_To_Address_Country() As String
		Get
			' Each current field has one Original* property like this one. A new field needs its
			' own Original* property reading its m_Org copy, next to its public property and
			' setter.
			Return m_OrgPay_To_Address_Country
		End Get
	End Property

	''' <summary>
	''' The key is the string Local_PO_ID boxed as Object, not the Decimal PO_ID. It is Nothing when
	''' no local id is set. Code matching entities by PkId must compare it as a string.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' PkId raises no change notification of its own. A change of key shows up only as
			' NotifyPropertyChanged("Local_PO_ID"), raised by the Local_PO_ID setter.
			Return Local_PO_ID
		End Get
	End Property

	''' <summary>
	''' Builds the copy through New(), so the clone gets its own empty detail collection and LoadNew
	''' runs before the initializer. Each value then goes through its property setter, which calls
	''' NotifyPropertyChanged on the clone. The detail lines, the m_Org and m_Old values, ParentList
	''' and the editing state are not copied. The clone has no parent list, so its detail collection
	''' is not registered in ChildCollections until SetDBConn is called on it. Because the string
	''' setters treat Nothing and "" alike, an empty string may not copy exactly. For example, a
	''' source Notes_TX of "" assigned over a clone Notes_TX of Nothing leaves the clone at Nothing.
	''' </summary>
	Public Function GetClone() As LocalPOHeader
		' The clone reports the same PkId as the source, so adding both to one collection gives
		' two entities with one key. Apart from the empty-string case noted above, each setter
		' replaces any different value the clone held after LoadNew. A source Nothing for a
		' Decimal or Date field clears it, and source text overwrites it. The Decimal setters keep
		' the clone's existing scale only when the two values are numerically equal.
		Return New LocalPOHeader With {.PO_ID = PO_ID, .PO_No_TX = PO_No_TX, .Vendor_ID = Vendor_ID, .Vendor_Name_TX = Vendor_Name_TX, .Vendor_Address_ID = Vendor_Address_ID, .Ref_PO_Sts_CD = Ref_PO_Sts_CD, .PO_DT = PO_DT, .Ship_DT = Ship_DT, .Cancel_DT = Cancel_DT, .Ship_Type_CD = Ship_Type_CD, .Notes_TX = Notes_TX, .Ship_To_Warehouse_ID = Ship_To_Warehouse_ID, .Ship_To_Name_TX = Ship_To_Name_TX, .Ship_To_Address_ID = Ship_To_Address_ID, .Ref_Terms_ID = Ref_Terms_ID, .Pay_To_Vendor_ID = Pay_To_Vendor_ID, .Pay_To_Name_TX = Pay_To_Name_TX, .Pay_To_Address_ID = Pay_To_Address_ID, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Own_BY = Own_BY, .Vendor_Order_No_TX = Vendor_Order_No_TX, .Vendor_Account_TX = Vendor_Account_TX, .Updated_YN = Updated_YN, .Local_PO_ID = Local_PO_ID, .Vendor_Address_TX = Vendor_Address_TX, .Vendor_Address_City_TX = Vendor_Address_City_TX, .Vendor_Address_State_TX = Vendor_Address_State_TX, .Vendor_Address_Zip_TX = Vendor_Address_Zip_TX, .Vendor_Address_Country_TX = Vendor_Address_Country_TX, .Ship_To_Address_TX = Ship_To_Address_TX, .Ship_To_Address_City_TX = Ship_To_Address_City_TX, .Ship_To_Address_State_TX = Ship_To_Address_State_TX, .Ship_To_Address_Zip_TX = Ship_To_Address_Zip_TX, .Ship_To_Address_Country = Ship_To_Address_Country, .Pay_To_Address_TX = Pay_To_Address_TX, .Pay_To_Address_City_TX = Pay_To_Address_City_TX, .Pay_To_Address_State_TX = Pay_To_Address_State_TX, .Pay_To_Address_Zip_TX = Pay_To_Address_Zip_TX, .Pay_To_Address_Country = Pay_To_Address_Country}
	End Function
#End Region

End Class
