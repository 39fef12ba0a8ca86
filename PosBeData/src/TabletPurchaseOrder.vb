''' <summary>
''' Purchase order business object holding three copies of every field. The current values are what
''' the properties show. The Old values are the snapshot from BeginEdit, used by CancelEdit. The Org
''' values are the last accepted state, exposed through the Original properties.
''' </summary>
Public Class TabletPurchaseOrder
    Inherits GalriVik.BaseBizDataObject

#Region "Instance Vars"
    ''' <summary>
    ''' Shadows hides any inherited member with this name. Code in the base type keeps using its own
    ''' member, so setting ParentList here changes only this field. CancelEdit reads this field.
    ''' </summary>
    Friend Shadows m_ParentList As TabletPurchaseOrderCollection    ' Backpointer to parent list for the object, used by object when required
    
    ''' <summary>
    ''' The GUID travels with the object's data but is not part of the Old or Org sets.
    ''' LoadDataFromDto takes it from the incoming dto and GetDto sends it back out unchanged.
    ''' GetClone gives each copy a new value from Guid.NewGuid, so a clone never shares a GUID with
    ''' its source.
    ''' </summary>
    Private m_DtoGUID As Guid                                       ' The GUID for this object, as given by the server
    ''' <summary>
    ''' Holds the last dto received by LoadDataFromDto or built by GetDto, whichever ran most
    ''' recently.
    ''' </summary>
    Private m_Dto As PosCommon.dtoTabletPurchaseOrder                        ' The dto object created by this object when sent to the server
    
    ''' <summary>
    ''' Backs PO_ID, which PkId returns. The full constructor, AcceptChanges, BeginEdit, CancelEdit,
    ''' LoadDataFromDto, GetDto and GetClone all list the fields in this declaration order. A field
    ''' added here must go into every one of those lists and into the Old and Org regions, or any
    ''' list that lacks it will skip it.
    ''' </summary>
    Private m_PO_ID As Decimal?
    ''' <summary>
    ''' Holds whatever string was last written by the constructor, the PO_No_TX setter,
    ''' LoadDataFromDto or CancelEdit. The class does no trimming, case folding or format check on
    ''' it.
    ''' </summary>
    Private m_PO_No_TX As String
    ''' <summary>
    ''' Vendor_ID, the vendor name and the vendor address fields below are set independently. No
    ''' code in this class updates the name when the id changes, so setting Vendor_ID to 12 leaves
    ''' Vendor_Name_TX exactly as it was.
    ''' </summary>
    Private m_Vendor_ID As Decimal?
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' This id sits beside the five Vendor_Address_*_TX text fields, but the class never derives
    ''' the texts from the id or the id from the texts.
    ''' </summary>
    Private m_Vendor_Address_ID As Decimal?
    ''' <summary>
    ''' Any string is accepted, because no list of allowed codes is checked here. Setting Cancel_DT
    ''' or any other field never changes this value.
    ''' </summary>
    Private m_Ref_PO_Sts_CD As String
    ''' <summary>
    ''' The three date fields are stored exactly as given, including time of day and Kind. Nothing
    ''' here truncates them to a date or converts between local time and UTC.
    ''' </summary>
    Private m_PO_DT As DateTime?
    Private m_Ship_DT As DateTime?
    Private m_Cancel_DT As DateTime?
    ''' <summary>
    ''' The Ship_To group mirrors the vendor group: an id, a name, an address id and five address
    ''' texts, each set independently of the others.
    ''' </summary>
    Private m_Ship_To_Warehouse_ID As Decimal?
    Private m_Ship_To_Name_TX As String
    Private m_Ship_To_Address_ID As Decimal?
    Private m_Ref_Terms_ID As Decimal?
    ''' <summary>
    ''' The Pay_To group follows the same independent pattern as Vendor and Ship_To. No code here
    ''' copies Vendor_ID into Pay_To_Vendor_ID.
    ''' </summary>
    Private m_Pay_To_Vendor_ID As Decimal?
    Private m_Pay_To_Name_TX As String
    Private m_Pay_To_Address_ID As Decimal?
    ''' <summary>
    ''' Creat_DT, Creat_BY, Mod_DT and Mod_BY are never stamped automatically by this class. They
    ''' change only through their setters, the full constructor, LoadDataFromDto or CancelEdit, so
    ''' GetDto sends whatever they currently hold.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    ''' <summary>
    ''' This is stored and compared as an ordinary string, so the setter treats "y" and "Y" as
    ''' different values.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' This is a Decimal? like the id fields, so the scale rule of the Decimal? setters applies: 3
    ''' and 3.0 count as the same value.
    ''' </summary>
    Private m_Own_BY As Decimal?
    Private m_Vendor_Order_No_TX As String
    Private m_Vendor_Account_TX As String
    Private m_Ship_Type_CD As String
    Private m_Notes_TX As String
    ''' <summary>
    ''' This string key is separate from PO_ID. PkId reads only PO_ID, so an object with a
    ''' Local_PO_ID but no PO_ID still reports PkId as Nothing.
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
    ''' This field and m_Pay_To_Address_Country drop the _TX suffix that the vendor country field
    ''' uses. Their property, Old and Org counterparts and the dto members they map to use the same
    ''' spelling, so a search for Country_TX finds only the vendor field.
    ''' </summary>
    Private m_Ship_To_Address_Country As String
    Private m_Pay_To_Address_TX As String
    Private m_Pay_To_Address_City_TX As String
    Private m_Pay_To_Address_State_TX As String
    Private m_Pay_To_Address_Zip_TX As String
    Private m_Pay_To_Address_Country As String


#End Region

#Region "Shadow Vars"

    ''' <summary>
    ''' Edit snapshot. It is filled by BeginEdit when no edit is open and copied back by CancelEdit.
    ''' Every field added to the class needs a matching entry here and in both methods, or that
    ''' field will not be reverted.
    ''' </summary>
    Private m_OldPO_ID As Decimal?
    ''' <summary>
    ''' The Old fields start as Nothing and only BeginEdit writes them. CancelEdit reads them but
    ''' never clears them, so outside an open edit they still hold the snapshot from the last
    ''' BeginEdit.
    ''' </summary>
    Private m_OldPO_No_TX As String
    Private m_OldVendor_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldVendor_Address_ID As Decimal?
    Private m_OldRef_PO_Sts_CD As String
    Private m_OldPO_DT As DateTime?
    Private m_OldShip_DT As DateTime?
    Private m_OldCancel_DT As DateTime?
    Private m_OldShip_To_Warehouse_ID As Decimal?
    Private m_OldShip_To_Name_TX As String
    Private m_OldShip_To_Address_ID As Decimal?
    Private m_OldRef_Terms_ID As Decimal?
    Private m_OldPay_To_Vendor_ID As Decimal?
    Private m_OldPay_To_Name_TX As String
    Private m_OldPay_To_Address_ID As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldOwn_BY As Decimal?
    Private m_OldVendor_Order_No_TX As String
    Private m_OldVendor_Account_TX As String
    Private m_OldShip_Type_CD As String
    Private m_OldNotes_TX As String
    Private m_OldLocal_PO_ID As String
    Private m_OldVendor_Address_TX As String
    Private m_OldVendor_Address_City_TX As String
    Private m_OldVendor_Address_State_TX As String
    Private m_OldVendor_Address_Zip_TX As String
    Private m_OldVendor_Address_Country_TX As String
    Private m_OldShip_To_Address_TX As String
    Private m_OldShip_To_Address_City_TX As String
    Private m_OldShip_To_Address_State_TX As String
    Private m_OldShip_To_Address_Zip_TX As String
    Private m_OldShip_To_Address_Country As String
    Private m_OldPay_To_Address_TX As String
    Private m_OldPay_To_Address_City_TX As String
    Private m_OldPay_To_Address_State_TX As String
    Private m_OldPay_To_Address_Zip_TX As String
    ''' <summary>
    ''' This is the last Old field. It must be paired with m_Pay_To_Address_Country in both
    ''' BeginEdit and CancelEdit for the value to round-trip through an edit.
    ''' </summary>
    Private m_OldPay_To_Address_Country As String

#End Region

#Region "Original Vars"

    ''' <summary>
    ''' Accepted values. They are written only by AcceptChanges and read through the Original
    ''' properties. A new field needs an entry here, in AcceptChanges and in the Original properties
    ''' region.
    ''' </summary>
    Private m_OrgPO_ID As Decimal?
    ''' <summary>
    ''' The Org fields start as Nothing. The full constructor, CancelEdit and every setter leave
    ''' them alone, so right after the full constructor OriginalPO_ID is Nothing even when PO_ID
    ''' holds a value.
    ''' </summary>
    Private m_OrgPO_No_TX As String
    Private m_OrgVendor_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgVendor_Address_ID As Decimal?
    Private m_OrgRef_PO_Sts_CD As String
    Private m_OrgPO_DT As DateTime?
    Private m_OrgShip_DT As DateTime?
    Private m_OrgCancel_DT As DateTime?
    Private m_OrgShip_To_Warehouse_ID As Decimal?
    Private m_OrgShip_To_Name_TX As String
    Private m_OrgShip_To_Address_ID As Decimal?
    Private m_OrgRef_Terms_ID As Decimal?
    Private m_OrgPay_To_Vendor_ID As Decimal?
    Private m_OrgPay_To_Name_TX As String
    Private m_OrgPay_To_Address_ID As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgOwn_BY As Decimal?
    Private m_OrgVendor_Order_No_TX As String
    Private m_OrgVendor_Account_TX As String
    Private m_OrgShip_Type_CD As String
    Private m_OrgNotes_TX As String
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
    ''' <summary>
    ''' This is the last Org field. Within this class, AcceptChanges is its only writer and
    ''' OriginalPay_To_Address_Country its only reader.
    ''' </summary>
    Private m_OrgPay_To_Address_Country As String


#End Region

#Region "Child Collections"

#End Region


    ''' <summary>
    ''' This is the constructor GetClone uses; initial state comes from LoadNew.
    ''' </summary>
    Sub New()
        ' LoadNew runs before anything else touches the object. GetClone depends on this order,
        ' because its initializer assigns through setters that compare each value with whatever
        ' LoadNew has left in the fields.
        LoadNew()

    End Sub

    ''' <summary>
    ''' This constructor writes the fields directly. It raises no notifications, captures no
    ''' original values and does not call LoadNew. The Original properties stay Nothing until
    ''' AcceptChanges is called.
    ''' </summary>
    Public Sub New( _
        ByVal nPO_ID As Decimal?, _
        ByVal nPO_No_TX As String, _
        ByVal nVendor_ID As Decimal?, _
        ByVal nVendor_Name_TX As String, _
        ByVal nVendor_Address_ID As Decimal?, _
        ByVal nRef_PO_Sts_CD As String, _
        ByVal nPO_DT As DateTime?, _
        ByVal nShip_DT As DateTime?, _
        ByVal nCancel_DT As DateTime?, _
        ByVal nShip_To_Warehouse_ID As Decimal?, _
        ByVal nShip_To_Name_TX As String, _
        ByVal nShip_To_Address_ID As Decimal?, _
        ByVal nRef_Terms_ID As Decimal?, _
        ByVal nPay_To_Vendor_ID As Decimal?, _
        ByVal nPay_To_Name_TX As String, _
        ByVal nPay_To_Address_ID As Decimal?, _
        ByVal nCreat_DT As DateTime?, _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As DateTime?, _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nOwn_BY As Decimal?, _
        ByVal nVendor_Order_No_TX As String, _
        ByVal nVendor_Account_TX As String, _
        ByVal nShip_Type_CD As String, _
        ByVal nNotes_TX As String, _
        ByVal nLocal_PO_ID As String, _
        ByVal nVendor_Address_TX As String, _
        ByVal nVendor_Address_City_TX As String, _
        ByVal nVendor_Address_State_TX As String, _
        ByVal nVendor_Address_Zip_TX As String, _
        ByVal nVendor_Address_Country_TX As String, _
        ByVal nShip_To_Address_TX As String, _
        ByVal nShip_To_Address_City_TX As String, _
        ByVal nShip_To_Address_State_TX As String, _
        ByVal nShip_To_Address_Zip_TX As String, _
        ByVal nShip_To_Address_Country As String, _
        ByVal nPay_To_Address_TX As String, _
        ByVal nPay_To_Address_City_TX As String, _
        ByVal nPay_To_Address_State_TX As String, _
        ByVal nPay_To_Address_Zip_TX As String, _
        ByVal nPay_To_Address_Country As String _
        )
        ' Values go straight into the fields, so none of the setter rules apply. "" is stored as
        ' "", Nothing is stored as Nothing, and 1.00 keeps its scale even though the setter would
        ' treat it as equal to 1.0.
        m_PO_ID = nPO_ID
        m_PO_No_TX = nPO_No_TX
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Vendor_Address_ID = nVendor_Address_ID
        m_Ref_PO_Sts_CD = nRef_PO_Sts_CD
        m_PO_DT = nPO_DT
        m_Ship_DT = nShip_DT
        m_Cancel_DT = nCancel_DT
        m_Ship_To_Warehouse_ID = nShip_To_Warehouse_ID
        m_Ship_To_Name_TX = nShip_To_Name_TX
        m_Ship_To_Address_ID = nShip_To_Address_ID
        m_Ref_Terms_ID = nRef_Terms_ID
        m_Pay_To_Vendor_ID = nPay_To_Vendor_ID
        m_Pay_To_Name_TX = nPay_To_Name_TX
        m_Pay_To_Address_ID = nPay_To_Address_ID
        ' Dates passed in keep their ticks and Kind, so a Utc value stays Utc here. Through the
        ' setter, the same value would be ignored if a value with equal ticks were already stored.
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Own_BY = nOwn_BY
        m_Vendor_Order_No_TX = nVendor_Order_No_TX
        m_Vendor_Account_TX = nVendor_Account_TX
        m_Ship_Type_CD = nShip_Type_CD
        m_Notes_TX = nNotes_TX
        ' Local_PO_ID and PO_ID are filled separately, so passing Nothing for nPO_ID together with
        ' a Local_PO_ID still leaves PkId at Nothing.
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
        ' After this last assignment the constructor ends without touching any flag. It sets no
        ' editing or new-object state of its own.
        m_Pay_To_Address_Country = nPay_To_Address_Country

    End Sub

    ''' <summary>
    ''' CancelEdit uses this list to remove a new object. An object whose list is Nothing is never
    ''' removed that way.
    ''' </summary>
    Public Property ParentList() As TabletPurchaseOrderCollection
        Get
            ' Returns the stored reference, or Nothing when no list has been assigned.
            Return m_ParentList
        End Get
        Set(ByVal value As TabletPurchaseOrderCollection)
            ' Only the reference is stored. The object is not added to value and is not removed
            ' from the previous list, so the caller has to keep the list's contents and this
            ' pointer in step.
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Copies every current field into its original counterpart before handing off to the base.
    ''' After this, the Original properties return the values held at the moment of the call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Every current field is copied here. A field left out would report a stale Original
        ' value.
        m_OrgPO_ID = m_PO_ID
        ' Strings are copied by reference. A string cannot change in place, so a later setter call
        ' replaces m_PO_No_TX and leaves this original untouched. With PO_No_TX at "A-1" and the
        ' original at Nothing, this line makes OriginalPO_No_TX read "A-1".
        m_OrgPO_No_TX = m_PO_No_TX
        ' Nullable values are copied by value, so the original keeps 12 even if Vendor_ID is later
        ' set to 13.
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgVendor_Address_ID = m_Vendor_Address_ID
        m_OrgRef_PO_Sts_CD = m_Ref_PO_Sts_CD
        m_OrgPO_DT = m_PO_DT
        m_OrgShip_DT = m_Ship_DT
        m_OrgCancel_DT = m_Cancel_DT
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
        m_OrgShip_Type_CD = m_Ship_Type_CD
        m_OrgNotes_TX = m_Notes_TX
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
        ' Both sides of this assignment use the suffix-less Country spelling, and so does the
        ' Pay_To country line further down.
        m_OrgShip_To_Address_Country = m_Ship_To_Address_Country
        m_OrgPay_To_Address_TX = m_Pay_To_Address_TX
        m_OrgPay_To_Address_City_TX = m_Pay_To_Address_City_TX
        m_OrgPay_To_Address_State_TX = m_Pay_To_Address_State_TX
        m_OrgPay_To_Address_Zip_TX = m_Pay_To_Address_Zip_TX
        m_OrgPay_To_Address_Country = m_Pay_To_Address_Country

        ' The base call comes after the originals are copied, so the originals are already current
        ' when the base logic runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' No base BeginEdit is called. Within this class, m_Editing is written only by this method and
    ''' CancelEdit. Example: Notes_TX is "a", BeginEdit runs, Notes_TX is set to "b", BeginEdit runs
    ''' again and Notes_TX is set to "c". CancelEdit then brings back "a".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open. A second BeginEdit keeps the first
        ' snapshot, so CancelEdit returns to the state before the outermost BeginEdit, not the
        ' latest one.
        If Not m_Editing Then

            ' Every current field is copied here. A field left out would keep its edited value
            ' after CancelEdit.
            m_OldPO_ID = m_PO_ID
            ' Each line copies the current value into its Old partner. Strings are shared
            ' references and the nullable values are copied. Later setter calls replace the
            ' current field and leave the snapshot as it was.
            m_OldPO_No_TX = m_PO_No_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldVendor_Address_ID = m_Vendor_Address_ID
            m_OldRef_PO_Sts_CD = m_Ref_PO_Sts_CD
            m_OldPO_DT = m_PO_DT
            m_OldShip_DT = m_Ship_DT
            m_OldCancel_DT = m_Cancel_DT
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
            m_OldShip_Type_CD = m_Ship_Type_CD
            m_OldNotes_TX = m_Notes_TX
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
            ' This is the last snapshot line. A field added to the class needs its copy inside
            ' this If, so that it is captured only once per outermost edit.
            m_OldPay_To_Address_Country = m_Pay_To_Address_Country

        End If
        ' This is set on every call, including repeated ones. A single CancelEdit therefore ends
        ' any number of nested BeginEdit calls.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' No base CancelEdit is called. The method always ends with m_Editing False, so a second
    ''' CancelEdit in a row skips the field restore. The parent-list step below still runs again
    ''' whenever its condition holds.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' This check keeps a CancelEdit without an open edit from copying stale snapshot values,
        ' or the Nothing values left when BeginEdit has never run, over the current fields.
        If m_Editing Then
            ' Restoring writes the fields directly rather than going through the properties. As a
            ' result, no PropertyChanged notifications are raised for the reverted values, and any
            ' bound view has to refresh another way.
            m_PO_ID = m_OldPO_ID
            ' Example: PO_ID was 5 at BeginEdit and has been set to 7 since. This line puts 5
            ' back, and PkId reads 5 again without any notification.
            m_PO_No_TX = m_OldPO_No_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Vendor_Address_ID = m_OldVendor_Address_ID
            m_Ref_PO_Sts_CD = m_OldRef_PO_Sts_CD
            m_PO_DT = m_OldPO_DT
            m_Ship_DT = m_OldShip_DT
            m_Cancel_DT = m_OldCancel_DT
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
            m_Ship_Type_CD = m_OldShip_Type_CD
            m_Notes_TX = m_OldNotes_TX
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
            ' After the last restore every current field equals the snapshot. The Org fields are
            ' not touched, so the Original properties still show the last accepted state, not the
            ' snapshot.
            m_Pay_To_Address_Country = m_OldPay_To_Address_Country

        End If
        ' This runs outside the If above, so cancelling on a new object that has a parent list
        ' always removes the object from that list, even when BeginEdit was never called. Field
        ' values are only restored while an edit is open.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' m_ParentList is not cleared after the removal, so ParentList still returns the same
            ' collection afterwards.
            m_ParentList.Remove(Me)
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub

#Region "Field Properties"

    ''' <summary>
    ''' This is a plain field setter with no change notification. DtoGUID is not part of the edit
    ''' snapshot or the original values, so CancelEdit does not restore it and AcceptChanges does
    ''' not record it.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' The setter has no equality check and raises no notification, so assigning the same
            ' GUID twice has no visible effect.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' PO_ID is also returned by PkId, so changing it changes the key this object reports.
    ''' </summary>
    Public Property PO_ID() As Decimal?
        Get
            Return m_PO_ID
        End Get
        Set(ByVal value As Decimal?)
            ' The nullable setters follow one pattern. Nothing over Nothing does nothing. A change
            ' between Nothing and a value stores it and notifies. Two values notify only when
            ' Equals reports a difference. Every Decimal? and DateTime? property below uses the
            ' same three branches.
            If value.HasValue And Not m_PO_ID.HasValue Then
                ' First branch: a value over Nothing, for example 5 over Nothing, stores 5 and
                ' notifies. VB's And evaluates both operands, which here are two plain HasValue
                ' reads with no side effects.
                m_PO_ID = value
                ' The name passed here is a literal and must match the property name. Renaming
                ' PO_ID without changing this string would send notifications under the old name,
                ' and the same applies to every NotifyPropertyChanged call in the class.
                NotifyPropertyChanged("PO_ID")
            ElseIf Not value.HasValue And m_PO_ID.HasValue Then
                ' Second branch: Nothing over a value, for example Nothing over 5, clears the
                ' field and notifies. PkId then reads Nothing.
                m_PO_ID = value
                NotifyPropertyChanged("PO_ID")
            ElseIf value.HasValue And m_PO_ID.HasValue Then
                ' Decimal equality ignores scale. Assigning 1.00 over a stored 1.0 counts as
                ' equal, so neither a notification nor an update happens and the field keeps the
                ' 1.0 form.
                If Not value.Equals(m_PO_ID) Then
                    ' This is reached only when both sides hold values that Equals reports as
                    ' different, for example 6 over 5.
                    m_PO_ID = value
                    NotifyPropertyChanged("PO_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and every other string setter below stores the value and notifies only under the rule
    ''' explained at the first string comparison.
    ''' </summary>
    Public Property PO_No_TX() As String
        Get
            Return m_PO_No_TX
        End Get
        Set(ByVal value As String)
            ' For strings, Nothing and "" count as the same empty value. Assigning "" over
            ' Nothing, or Nothing over "", neither stores the new value nor raises a notification,
            ' so the field keeps whichever empty form it already had. Assigning "" over "ABC"
            ' stores "" and notifies. Every string property below follows this rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PO_No_TX) Then
                ' First branch: a non-empty value over either empty form, for example "PO-1" over
                ' Nothing or over "", is stored and notifies.
                m_PO_No_TX = value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_PO_No_TX) Then
                ' Second branch: an empty value over "PO-1" is stored as given. Nothing over
                ' "PO-1" leaves Nothing and "" over "PO-1" leaves "", so the empty form that
                ' remains depends on which one was assigned.
                m_PO_No_TX = value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_PO_No_TX) Then
                ' String.Equals(String) compares ordinally and is case-sensitive, so changing
                ' "abc" to "ABC" counts as a change and raises a notification.
                If Not value.Equals(m_PO_No_TX) Then
                    ' No trimming happens before the comparison, so "PO-1 " with a trailing space
                    ' over "PO-1" counts as a change and is stored.
                    m_PO_No_TX = value
                    NotifyPropertyChanged("PO_No_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting 12 over Nothing notifies once. Setting 12 again afterwards lands in the third branch
    ''' with equal values and does nothing.
    ''' </summary>
    Public Property Vendor_ID() As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not value.HasValue And m_Vendor_ID.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue And m_Vendor_ID.HasValue Then
                If Not value.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = value
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing the name raises only "Vendor_Name_TX". Listeners of Vendor_ID hear nothing, because
    ''' no setter in this class notifies for another property.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                If Not value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like every Decimal? setter here, two values that differ only in scale count as equal and are
    ''' not stored.
    ''' </summary>
    Public Property Vendor_Address_ID() As Decimal?
        Get
            Return m_Vendor_Address_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Vendor_Address_ID.HasValue Then
                m_Vendor_Address_ID = value
                NotifyPropertyChanged("Vendor_Address_ID")
            ElseIf Not value.HasValue And m_Vendor_Address_ID.HasValue Then
                m_Vendor_Address_ID = value
                NotifyPropertyChanged("Vendor_Address_ID")
            ElseIf value.HasValue And m_Vendor_Address_ID.HasValue Then
                If Not value.Equals(m_Vendor_Address_ID) Then
                    m_Vendor_Address_ID = value
                    NotifyPropertyChanged("Vendor_Address_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The status code is compared with the case-sensitive ordinal rule, so "ab" over "AB" is
    ''' stored and notifies. No other field reacts to the new code.
    ''' </summary>
    Public Property Ref_PO_Sts_CD() As String
        Get
            Return m_Ref_PO_Sts_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_PO_Sts_CD) Then
                m_Ref_PO_Sts_CD = value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) Then
                m_Ref_PO_Sts_CD = value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) Then
                If Not value.Equals(m_Ref_PO_Sts_CD) Then
                    m_Ref_PO_Sts_CD = value
                    NotifyPropertyChanged("Ref_PO_Sts_CD")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the other DateTime? setters treat values with equal ticks as unchanged, even when
    ''' their Kind differs.
    ''' </summary>
    Public Property PO_DT() As DateTime?
        Get
            Return m_PO_DT
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_PO_DT.HasValue Then
                m_PO_DT = value
                NotifyPropertyChanged("PO_DT")
            ElseIf Not value.HasValue And m_PO_DT.HasValue Then
                m_PO_DT = value
                NotifyPropertyChanged("PO_DT")
            ElseIf value.HasValue And m_PO_DT.HasValue Then
                ' DateTime equality compares ticks only, not Kind. A Utc value assigned over a
                ' Local value with the same ticks counts as equal, so the stored Kind stays Local
                ' and no notification is raised.
                If Not value.Equals(m_PO_DT) Then
                    m_PO_DT = value
                    NotifyPropertyChanged("PO_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Two values that differ by a single tick count as a change and notify, because the comparison
    ''' rounds nothing off to the date.
    ''' </summary>
    Public Property Ship_DT() As DateTime?
        Get
            Return m_Ship_DT
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Ship_DT.HasValue Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf Not value.HasValue And m_Ship_DT.HasValue Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf value.HasValue And m_Ship_DT.HasValue Then
                If Not value.Equals(m_Ship_DT) Then
                    m_Ship_DT = value
                    NotifyPropertyChanged("Ship_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Nothing over a stored date notifies once. No other field, such as Ref_PO_Sts_CD,
    ''' changes along with it.
    ''' </summary>
    Public Property Cancel_DT() As DateTime?
        Get
            Return m_Cancel_DT
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Cancel_DT.HasValue Then
                m_Cancel_DT = value
                NotifyPropertyChanged("Cancel_DT")
            ElseIf Not value.HasValue And m_Cancel_DT.HasValue Then
                m_Cancel_DT = value
                NotifyPropertyChanged("Cancel_DT")
            ElseIf value.HasValue And m_Cancel_DT.HasValue Then
                If Not value.Equals(m_Cancel_DT) Then
                    m_Cancel_DT = value
                    NotifyPropertyChanged("Cancel_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is independent of Ship_To_Address_ID and Ship_To_Name_TX, so setting a new warehouse id
    ''' leaves both as they were.
    ''' </summary>
    Public Property Ship_To_Warehouse_ID() As Decimal?
        Get
            Return m_Ship_To_Warehouse_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ship_To_Warehouse_ID.HasValue Then
                m_Ship_To_Warehouse_ID = value
                NotifyPropertyChanged("Ship_To_Warehouse_ID")
            ElseIf Not value.HasValue And m_Ship_To_Warehouse_ID.HasValue Then
                m_Ship_To_Warehouse_ID = value
                NotifyPropertyChanged("Ship_To_Warehouse_ID")
            ElseIf value.HasValue And m_Ship_To_Warehouse_ID.HasValue Then
                If Not value.Equals(m_Ship_To_Warehouse_ID) Then
                    m_Ship_To_Warehouse_ID = value
                    NotifyPropertyChanged("Ship_To_Warehouse_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This follows the same empty-string rule as PO_No_TX: Nothing over "" counts as no change and
    ''' raises no notification.
    ''' </summary>
    Public Property Ship_To_Name_TX() As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Name_TX) Then
                If Not value.Equals(m_Ship_To_Name_TX) Then
                    m_Ship_To_Name_TX = value
                    NotifyPropertyChanged("Ship_To_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing the address id does not touch the five Ship_To_Address_*_TX texts, and a caller
    ''' that changes one has to keep the others consistent.
    ''' </summary>
    Public Property Ship_To_Address_ID() As Decimal?
        Get
            Return m_Ship_To_Address_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ship_To_Address_ID.HasValue Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf Not value.HasValue And m_Ship_To_Address_ID.HasValue Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf value.HasValue And m_Ship_To_Address_ID.HasValue Then
                If Not value.Equals(m_Ship_To_Address_ID) Then
                    m_Ship_To_Address_ID = value
                    NotifyPropertyChanged("Ship_To_Address_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This holds only a number. The class keeps no terms text and does no lookup, so any Decimal
    ''' value, including 0 or a negative number, is stored.
    ''' </summary>
    Public Property Ref_Terms_ID() As Decimal?
        Get
            Return m_Ref_Terms_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ref_Terms_ID.HasValue Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf Not value.HasValue And m_Ref_Terms_ID.HasValue Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf value.HasValue And m_Ref_Terms_ID.HasValue Then
                If Not value.Equals(m_Ref_Terms_ID) Then
                    m_Ref_Terms_ID = value
                    NotifyPropertyChanged("Ref_Terms_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is a separate id from Vendor_ID. Setting Vendor_ID does not fill it, and this setter
    ''' does not compare it with Vendor_ID.
    ''' </summary>
    Public Property Pay_To_Vendor_ID() As Decimal?
        Get
            Return m_Pay_To_Vendor_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Pay_To_Vendor_ID.HasValue Then
                m_Pay_To_Vendor_ID = value
                NotifyPropertyChanged("Pay_To_Vendor_ID")
            ElseIf Not value.HasValue And m_Pay_To_Vendor_ID.HasValue Then
                m_Pay_To_Vendor_ID = value
                NotifyPropertyChanged("Pay_To_Vendor_ID")
            ElseIf value.HasValue And m_Pay_To_Vendor_ID.HasValue Then
                If Not value.Equals(m_Pay_To_Vendor_ID) Then
                    m_Pay_To_Vendor_ID = value
                    NotifyPropertyChanged("Pay_To_Vendor_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is independent of Pay_To_Vendor_ID, so the name is not refreshed when the id changes.
    ''' </summary>
    Public Property Pay_To_Name_TX() As String
        Get
            Return m_Pay_To_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pay_To_Name_TX) Then
                m_Pay_To_Name_TX = value
                NotifyPropertyChanged("Pay_To_Name_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Name_TX) Then
                m_Pay_To_Name_TX = value
                NotifyPropertyChanged("Pay_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Name_TX) Then
                If Not value.Equals(m_Pay_To_Name_TX) Then
                    m_Pay_To_Name_TX = value
                    NotifyPropertyChanged("Pay_To_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This follows the Decimal? rule: 7 over 7.0 is treated as unchanged and the stored 7.0 stays.
    ''' </summary>
    Public Property Pay_To_Address_ID() As Decimal?
        Get
            Return m_Pay_To_Address_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Pay_To_Address_ID.HasValue Then
                m_Pay_To_Address_ID = value
                NotifyPropertyChanged("Pay_To_Address_ID")
            ElseIf Not value.HasValue And m_Pay_To_Address_ID.HasValue Then
                m_Pay_To_Address_ID = value
                NotifyPropertyChanged("Pay_To_Address_ID")
            ElseIf value.HasValue And m_Pay_To_Address_ID.HasValue Then
                If Not value.Equals(m_Pay_To_Address_ID) Then
                    m_Pay_To_Address_ID = value
                    NotifyPropertyChanged("Pay_To_Address_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The public setter applies the same rules as any other field. Nothing here stops a change
    ''' after load, and a changed value goes out in the next GetDto.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue And m_Creat_DT.HasValue Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is an ordinary string field with no automatic value. It stays Nothing on a new object
    ''' unless LoadNew, a caller or a dto sets it.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The class never sets this on its own when other fields change. Its value moves only when
    ''' something assigns it.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value.HasValue And m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue And m_Mod_DT.HasValue Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This follows the same case-sensitive rule as the other strings, so "abc" over "ABC"
    ''' notifies.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted, including values longer than one character. The setter only decides
    ''' between store-and-notify and no-op.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is a Decimal? with the usual three branches. Setting Nothing over 4 clears it and
    ''' notifies.
    ''' </summary>
    Public Property Own_BY() As Decimal?
        Get
            Return m_Own_BY
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Own_BY.HasValue Then
                m_Own_BY = value
                NotifyPropertyChanged("Own_BY")
            ElseIf Not value.HasValue And m_Own_BY.HasValue Then
                m_Own_BY = value
                NotifyPropertyChanged("Own_BY")
            ElseIf value.HasValue And m_Own_BY.HasValue Then
                If Not value.Equals(m_Own_BY) Then
                    m_Own_BY = value
                    NotifyPropertyChanged("Own_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is stored independently of PO_No_TX and Local_PO_ID, and no code here cross-checks
    ''' them.
    ''' </summary>
    Public Property Vendor_Order_No_TX() As String
        Get
            Return m_Vendor_Order_No_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Order_No_TX) Then
                m_Vendor_Order_No_TX = value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) Then
                m_Vendor_Order_No_TX = value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) Then
                If Not value.Equals(m_Vendor_Order_No_TX) Then
                    m_Vendor_Order_No_TX = value
                    NotifyPropertyChanged("Vendor_Order_No_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same ordinal, case-sensitive comparison as the other strings, with no trimming.
    ''' </summary>
    Public Property Vendor_Account_TX() As String
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Account_TX) Then
                m_Vendor_Account_TX = value
                NotifyPropertyChanged("Vendor_Account_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Account_TX) Then
                m_Vendor_Account_TX = value
                NotifyPropertyChanged("Vendor_Account_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Account_TX) Then
                If Not value.Equals(m_Vendor_Account_TX) Then
                    m_Vendor_Account_TX = value
                    NotifyPropertyChanged("Vendor_Account_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The code string is stored as given, with no list of allowed values checked.
    ''' </summary>
    Public Property Ship_Type_CD() As String
        Get
            Return m_Ship_Type_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_Type_CD) Then
                m_Ship_Type_CD = value
                NotifyPropertyChanged("Ship_Type_CD")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_Type_CD) Then
                m_Ship_Type_CD = value
                NotifyPropertyChanged("Ship_Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_Type_CD) Then
                If Not value.Equals(m_Ship_Type_CD) Then
                    m_Ship_Type_CD = value
                    NotifyPropertyChanged("Ship_Type_CD")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Long text goes through the same ordinal comparison, so the whole string is compared on every
    ''' set, and a single changed character anywhere triggers a store and a notification.
    ''' </summary>
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Notes_TX) Then
                m_Notes_TX = value
                NotifyPropertyChanged("Notes_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Notes_TX) Then
                m_Notes_TX = value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Notes_TX) Then
                If Not value.Equals(m_Notes_TX) Then
                    m_Notes_TX = value
                    NotifyPropertyChanged("Notes_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The empty-string rule applies here too. An empty Local_PO_ID cannot be switched between
    ''' Nothing and "" through this property.
    ''' </summary>
    Public Property Local_PO_ID() As String
        Get
            Return m_Local_PO_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Local_PO_ID) Then
                m_Local_PO_ID = value
                NotifyPropertyChanged("Local_PO_ID")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Local_PO_ID) Then
                m_Local_PO_ID = value
                NotifyPropertyChanged("Local_PO_ID")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Local_PO_ID) Then
                If Not value.Equals(m_Local_PO_ID) Then
                    m_Local_PO_ID = value
                    NotifyPropertyChanged("Local_PO_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The vendor address texts, from here through Vendor_Address_Country_TX, are five independent
    ''' setters. Changing one raises a notification only for that one.
    ''' </summary>
    Public Property Vendor_Address_TX() As String
        Get
            Return m_Vendor_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Address_TX) Then
                m_Vendor_Address_TX = value
                NotifyPropertyChanged("Vendor_Address_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_TX) Then
                m_Vendor_Address_TX = value
                NotifyPropertyChanged("Vendor_Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_TX) Then
                If Not value.Equals(m_Vendor_Address_TX) Then
                    m_Vendor_Address_TX = value
                    NotifyPropertyChanged("Vendor_Address_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule: Nothing over "" is a no-op, and any other difference stores and notifies.
    ''' </summary>
    Public Property Vendor_Address_City_TX() As String
        Get
            Return m_Vendor_Address_City_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Address_City_TX) Then
                m_Vendor_Address_City_TX = value
                NotifyPropertyChanged("Vendor_Address_City_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_City_TX) Then
                m_Vendor_Address_City_TX = value
                NotifyPropertyChanged("Vendor_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_City_TX) Then
                If Not value.Equals(m_Vendor_Address_City_TX) Then
                    m_Vendor_Address_City_TX = value
                    NotifyPropertyChanged("Vendor_Address_City_TX")
                End If
            End If
        End Set
    End Property

    Public Property Vendor_Address_State_TX() As String
        Get
            Return m_Vendor_Address_State_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Address_State_TX) Then
                m_Vendor_Address_State_TX = value
                NotifyPropertyChanged("Vendor_Address_State_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_State_TX) Then
                m_Vendor_Address_State_TX = value
                NotifyPropertyChanged("Vendor_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_State_TX) Then
                If Not value.Equals(m_Vendor_Address_State_TX) Then
                    m_Vendor_Address_State_TX = value
                    NotifyPropertyChanged("Vendor_Address_State_TX")
                End If
            End If
        End Set
    End Property

    Public Property Vendor_Address_Zip_TX() As String
        Get
            Return m_Vendor_Address_Zip_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) Then
                m_Vendor_Address_Zip_TX = value
                NotifyPropertyChanged("Vendor_Address_Zip_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) Then
                m_Vendor_Address_Zip_TX = value
                NotifyPropertyChanged("Vendor_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) Then
                If Not value.Equals(m_Vendor_Address_Zip_TX) Then
                    m_Vendor_Address_Zip_TX = value
                    NotifyPropertyChanged("Vendor_Address_Zip_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This one keeps the _TX suffix, unlike the Ship_To and Pay_To country properties.
    ''' </summary>
    Public Property Vendor_Address_Country_TX() As String
        Get
            Return m_Vendor_Address_Country_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Address_Country_TX) Then
                m_Vendor_Address_Country_TX = value
                NotifyPropertyChanged("Vendor_Address_Country_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_Country_TX) Then
                m_Vendor_Address_Country_TX = value
                NotifyPropertyChanged("Vendor_Address_Country_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Address_Country_TX) Then
                If Not value.Equals(m_Vendor_Address_Country_TX) Then
                    m_Vendor_Address_Country_TX = value
                    NotifyPropertyChanged("Vendor_Address_Country_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Ship_To address texts follow the same pattern as the vendor ones and are not linked to
    ''' Ship_To_Address_ID.
    ''' </summary>
    Public Property Ship_To_Address_TX() As String
        Get
            Return m_Ship_To_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Address_TX) Then
                m_Ship_To_Address_TX = value
                NotifyPropertyChanged("Ship_To_Address_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_TX) Then
                m_Ship_To_Address_TX = value
                NotifyPropertyChanged("Ship_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_TX) Then
                If Not value.Equals(m_Ship_To_Address_TX) Then
                    m_Ship_To_Address_TX = value
                    NotifyPropertyChanged("Ship_To_Address_TX")
                End If
            End If
        End Set
    End Property

    Public Property Ship_To_Address_City_TX() As String
        Get
            Return m_Ship_To_Address_City_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Address_City_TX) Then
                m_Ship_To_Address_City_TX = value
                NotifyPropertyChanged("Ship_To_Address_City_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_City_TX) Then
                m_Ship_To_Address_City_TX = value
                NotifyPropertyChanged("Ship_To_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_City_TX) Then
                If Not value.Equals(m_Ship_To_Address_City_TX) Then
                    m_Ship_To_Address_City_TX = value
                    NotifyPropertyChanged("Ship_To_Address_City_TX")
                End If
            End If
        End Set
    End Property

    Public Property Ship_To_Address_State_TX() As String
        Get
            Return m_Ship_To_Address_State_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Address_State_TX) Then
                m_Ship_To_Address_State_TX = value
                NotifyPropertyChanged("Ship_To_Address_State_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_State_TX) Then
                m_Ship_To_Address_State_TX = value
                NotifyPropertyChanged("Ship_To_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_State_TX) Then
                If Not value.Equals(m_Ship_To_Address_State_TX) Then
                    m_Ship_To_Address_State_TX = value
                    NotifyPropertyChanged("Ship_To_Address_State_TX")
                End If
            End If
        End Set
    End Property

    Public Property Ship_To_Address_Zip_TX() As String
        Get
            Return m_Ship_To_Address_Zip_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) Then
                m_Ship_To_Address_Zip_TX = value
                NotifyPropertyChanged("Ship_To_Address_Zip_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) Then
                m_Ship_To_Address_Zip_TX = value
                NotifyPropertyChanged("Ship_To_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) Then
                If Not value.Equals(m_Ship_To_Address_Zip_TX) Then
                    m_Ship_To_Address_Zip_TX = value
                    NotifyPropertyChanged("Ship_To_Address_Zip_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the suffix-less name. Its Old, Org and dto partners use the same spelling.
    ''' </summary>
    Public Property Ship_To_Address_Country() As String
        Get
            Return m_Ship_To_Address_Country
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Address_Country) Then
                m_Ship_To_Address_Country = value
                NotifyPropertyChanged("Ship_To_Address_Country")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_Country) Then
                m_Ship_To_Address_Country = value
                NotifyPropertyChanged("Ship_To_Address_Country")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ship_To_Address_Country) Then
                If Not value.Equals(m_Ship_To_Address_Country) Then
                    m_Ship_To_Address_Country = value
                    NotifyPropertyChanged("Ship_To_Address_Country")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Pay_To address texts are set independently of Pay_To_Address_ID and of each other.
    ''' </summary>
    Public Property Pay_To_Address_TX() As String
        Get
            Return m_Pay_To_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pay_To_Address_TX) Then
                m_Pay_To_Address_TX = value
                NotifyPropertyChanged("Pay_To_Address_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_TX) Then
                m_Pay_To_Address_TX = value
                NotifyPropertyChanged("Pay_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_TX) Then
                If Not value.Equals(m_Pay_To_Address_TX) Then
                    m_Pay_To_Address_TX = value
                    NotifyPropertyChanged("Pay_To_Address_TX")
                End If
            End If
        End Set
    End Property

    Public Property Pay_To_Address_City_TX() As String
        Get
            Return m_Pay_To_Address_City_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pay_To_Address_City_TX) Then
                m_Pay_To_Address_City_TX = value
                NotifyPropertyChanged("Pay_To_Address_City_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_City_TX) Then
                m_Pay_To_Address_City_TX = value
                NotifyPropertyChanged("Pay_To_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_City_TX) Then
                If Not value.Equals(m_Pay_To_Address_City_TX) Then
                    m_Pay_To_Address_City_TX = value
                    NotifyPropertyChanged("Pay_To_Address_City_TX")
                End If
            End If
        End Set
    End Property

    Public Property Pay_To_Address_State_TX() As String
        Get
            Return m_Pay_To_Address_State_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pay_To_Address_State_TX) Then
                m_Pay_To_Address_State_TX = value
                NotifyPropertyChanged("Pay_To_Address_State_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_State_TX) Then
                m_Pay_To_Address_State_TX = value
                NotifyPropertyChanged("Pay_To_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_State_TX) Then
                If Not value.Equals(m_Pay_To_Address_State_TX) Then
                    m_Pay_To_Address_State_TX = value
                    NotifyPropertyChanged("Pay_To_Address_State_TX")
                End If
            End If
        End Set
    End Property

    Public Property Pay_To_Address_Zip_TX() As String
        Get
            Return m_Pay_To_Address_Zip_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) Then
                m_Pay_To_Address_Zip_TX = value
                NotifyPropertyChanged("Pay_To_Address_Zip_TX")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) Then
                m_Pay_To_Address_Zip_TX = value
                NotifyPropertyChanged("Pay_To_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) Then
                If Not value.Equals(m_Pay_To_Address_Zip_TX) Then
                    m_Pay_To_Address_Zip_TX = value
                    NotifyPropertyChanged("Pay_To_Address_Zip_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the last field property, with the suffix-less Country name like its Ship_To
    ''' counterpart.
    ''' </summary>
    Public Property Pay_To_Address_Country() As String
        Get
            Return m_Pay_To_Address_Country
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pay_To_Address_Country) Then
                m_Pay_To_Address_Country = value
                NotifyPropertyChanged("Pay_To_Address_Country")
            ElseIf String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_Country) Then
                m_Pay_To_Address_Country = value
                NotifyPropertyChanged("Pay_To_Address_Country")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_To_Address_Country) Then
                If Not value.Equals(m_Pay_To_Address_Country) Then
                    m_Pay_To_Address_Country = value
                    NotifyPropertyChanged("Pay_To_Address_Country")
                End If
            End If
        End Set
    End Property


#End Region

#Region "Original Properties"

    ''' <summary>
    ''' Each of these returns Nothing until AcceptChanges or an accepting LoadDataFromDto has run at
    ''' least once.
    ''' </summary>
    Public ReadOnly Property OriginalPO_ID() As Decimal?
        Get
            Return m_OrgPO_ID
        End Get
    End Property
    ''' <summary>
    ''' This is a plain read of the Org field. Setters, CancelEdit and GetDto never refresh it, so
    ''' only AcceptChanges moves it.
    ''' </summary>
    Public ReadOnly Property OriginalPO_No_TX() As String
        Get
            Return m_OrgPO_No_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Address_ID() As Decimal?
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
    ''' This returns the date exactly as it was copied at the last accept, Kind included.
    ''' </summary>
    Public ReadOnly Property OriginalPO_DT() As DateTime?
        Get
            Return m_OrgPO_DT
        End Get
    End Property
    Public ReadOnly Property OriginalShip_DT() As DateTime?
        Get
            Return m_OrgShip_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCancel_DT() As DateTime?
        Get
            Return m_OrgCancel_DT
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Warehouse_ID() As Decimal?
        Get
            Return m_OrgShip_To_Warehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Name_TX() As String
        Get
            Return m_OrgShip_To_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Address_ID() As Decimal?
        Get
            Return m_OrgShip_To_Address_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Terms_ID() As Decimal?
        Get
            Return m_OrgRef_Terms_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPay_To_Vendor_ID() As Decimal?
        Get
            Return m_OrgPay_To_Vendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPay_To_Name_TX() As String
        Get
            Return m_OrgPay_To_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPay_To_Address_ID() As Decimal?
        Get
            Return m_OrgPay_To_Address_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As DateTime?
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
    ''' <summary>
    ''' Comparing this with Own_BY shows whether the current value has moved since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalOwn_BY() As Decimal?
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
    ''' <summary>
    ''' Like the others, this stays Nothing on a clone until AcceptChanges is called on that clone.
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
            ' This is the last Original property. Each one reads only its own Org field and
            ' computes nothing.
            Return m_OrgPay_To_Address_Country
        End Get
    End Property

#End Region

    ''' <summary>
    ''' When PO_ID has no value, boxing the empty Decimal? yields Nothing, so PkId is Nothing for
    ''' such an object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' This reads through the PO_ID property rather than the field. The getter is a plain
            ' read, so both give the same value. With PO_ID at 5 it returns a boxed Decimal 5.
            Return PO_ID
        End Get
    End Property

    ''' <summary>
    ''' This overload always accepts the loaded values as the new originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTabletPurchaseOrder)

        ' Passing True runs AcceptChanges after the fields are set. The Original properties then
        ' match the loaded values as the setters actually stored them.
        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' The dto must not be Nothing, because dto.DtoGUID is read before anything else and would
    ''' throw. Fields are assigned through the properties, so the empty-string and equality rules of
    ''' the setters apply. For example, an incoming "" leaves an existing Nothing in place.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTabletPurchaseOrder, ByVal Accept As Boolean)
        ' Together with EndDataLoad, this brackets the dto reads and setter calls below. The
        ' accept step and the child dto step run only after the bracket closes.
        Me.StartDataLoad()

        ' This keeps a reference to the caller's dto, not a copy, until the next GetDto call
        ' replaces it.
        m_Dto = dto

        ' Set through the property, so no change notification is raised for the GUID.
        Me.DtoGUID = dto.DtoGUID

        ' IsDeleted is taken from the dto before any field, and it is set whether or not Accept is
        ' True.
        Me.IsDeleted = dto.IsDeleted
        ' From here on, each field goes through its property, which may raise PropertyChanged
        ' during the load.
        Me.PO_ID = dto.PO_ID
        ' Example: dto.PO_ID is 5 and PO_ID already holds 5.0. The setter sees equal values, keeps
        ' 5.0 and raises nothing, so PkId keeps returning 5.0.
        Me.PO_No_TX = dto.PO_No_TX
        Me.Vendor_ID = dto.Vendor_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Vendor_Address_ID = dto.Vendor_Address_ID
        Me.Ref_PO_Sts_CD = dto.Ref_PO_Sts_CD
        Me.PO_DT = dto.PO_DT
        Me.Ship_DT = dto.Ship_DT
        Me.Cancel_DT = dto.Cancel_DT
        Me.Ship_To_Warehouse_ID = dto.Ship_To_Warehouse_ID
        Me.Ship_To_Name_TX = dto.Ship_To_Name_TX
        Me.Ship_To_Address_ID = dto.Ship_To_Address_ID
        Me.Ref_Terms_ID = dto.Ref_Terms_ID
        Me.Pay_To_Vendor_ID = dto.Pay_To_Vendor_ID
        Me.Pay_To_Name_TX = dto.Pay_To_Name_TX
        Me.Pay_To_Address_ID = dto.Pay_To_Address_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Own_BY = dto.Own_BY
        Me.Vendor_Order_No_TX = dto.Vendor_Order_No_TX
        Me.Vendor_Account_TX = dto.Vendor_Account_TX
        Me.Ship_Type_CD = dto.Ship_Type_CD
        Me.Notes_TX = dto.Notes_TX
        ' Nothing values from the dto are not skipped. A dto carrying Nothing over a stored "L-1"
        ' clears it, so a dto with empty fields blanks the matching fields here.
        Me.Local_PO_ID = dto.Local_PO_ID
        Me.Vendor_Address_TX = dto.Vendor_Address_TX
        Me.Vendor_Address_City_TX = dto.Vendor_Address_City_TX
        Me.Vendor_Address_State_TX = dto.Vendor_Address_State_TX
        Me.Vendor_Address_Zip_TX = dto.Vendor_Address_Zip_TX
        Me.Vendor_Address_Country_TX = dto.Vendor_Address_Country_TX
        Me.Ship_To_Address_TX = dto.Ship_To_Address_TX
        Me.Ship_To_Address_City_TX = dto.Ship_To_Address_City_TX
        Me.Ship_To_Address_State_TX = dto.Ship_To_Address_State_TX
        Me.Ship_To_Address_Zip_TX = dto.Ship_To_Address_Zip_TX
        Me.Ship_To_Address_Country = dto.Ship_To_Address_Country
        Me.Pay_To_Address_TX = dto.Pay_To_Address_TX
        Me.Pay_To_Address_City_TX = dto.Pay_To_Address_City_TX
        Me.Pay_To_Address_State_TX = dto.Pay_To_Address_State_TX
        Me.Pay_To_Address_Zip_TX = dto.Pay_To_Address_Zip_TX
        ' This is the last field assignment, and it must stay before EndDataLoad along with the
        ' rest.
        Me.Pay_To_Address_Country = dto.Pay_To_Address_Country
        ' Closes the load started by StartDataLoad before the optional accept step runs.
        Me.EndDataLoad()
        ' With Accept False, the original values keep whatever they held before. The loaded values
        ' then differ from the Original properties wherever the dto changed something.
        If Accept = True Then
            ' Example: the dto changes Notes_TX from "a" to "b". With Accept True, after this line
            ' Notes_TX and OriginalNotes_TX both read "b". With Accept False, OriginalNotes_TX
            ' still reads "a".
            Me.AcceptChanges()
        End If
        ' Child dtos are loaded after the accept step and regardless of Accept.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Nothing is taken from the Org fields. Only the current field values, DtoGUID and the flags
    ''' go out, so the dto cannot tell the receiver what the fields held before.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoTabletPurchaseOrder

        ' A new dto is built on every call and replaces the stored one, so earlier returned dtos
        ' are not updated by later calls.
        m_Dto = New PosCommon.dtoTabletPurchaseOrder

        ' The DtoGUID goes out unchanged, so a dto produced after LoadDataFromDto carries the same
        ' GUID that came in, unless DtoGUID was set in between.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied before the inserted and changed checks. A deleted object that is
        ' also inserted goes out with both flags set.
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object is marked only as inserted. HasChanges is set by this code only for
        ' objects that are not inserted. IsDeleted above is copied in both cases.
        If Me.IsInserted Then
            ' IsInserted takes priority. HasChanges is not consulted at all for an inserted
            ' object.
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' This is reached only when IsInserted is False. An object with neither flag leaves
            ' both dto flags as the new dto built them.
            m_Dto.HasChanges = True
        End If
        ' Field values are copied as they stand, including any uncommitted edit, since the edit
        ' snapshot is not consulted here.
        m_Dto.PO_ID = Me.PO_ID
        ' Strings go out as the same references and nullable values as copies. A caller that
        ' changes the dto afterwards does not change this object's fields.
        m_Dto.PO_No_TX = Me.PO_No_TX
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Vendor_Address_ID = Me.Vendor_Address_ID
        m_Dto.Ref_PO_Sts_CD = Me.Ref_PO_Sts_CD
        m_Dto.PO_DT = Me.PO_DT
        m_Dto.Ship_DT = Me.Ship_DT
        m_Dto.Cancel_DT = Me.Cancel_DT
        m_Dto.Ship_To_Warehouse_ID = Me.Ship_To_Warehouse_ID
        m_Dto.Ship_To_Name_TX = Me.Ship_To_Name_TX
        m_Dto.Ship_To_Address_ID = Me.Ship_To_Address_ID
        m_Dto.Ref_Terms_ID = Me.Ref_Terms_ID
        m_Dto.Pay_To_Vendor_ID = Me.Pay_To_Vendor_ID
        m_Dto.Pay_To_Name_TX = Me.Pay_To_Name_TX
        m_Dto.Pay_To_Address_ID = Me.Pay_To_Address_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Own_BY = Me.Own_BY
        m_Dto.Vendor_Order_No_TX = Me.Vendor_Order_No_TX
        m_Dto.Vendor_Account_TX = Me.Vendor_Account_TX
        m_Dto.Ship_Type_CD = Me.Ship_Type_CD
        m_Dto.Notes_TX = Me.Notes_TX
        ' Local_PO_ID and PO_ID are both sent, so the receiver gets each key as it currently
        ' stands, even when one of them is Nothing.
        m_Dto.Local_PO_ID = Me.Local_PO_ID
        m_Dto.Vendor_Address_TX = Me.Vendor_Address_TX
        m_Dto.Vendor_Address_City_TX = Me.Vendor_Address_City_TX
        m_Dto.Vendor_Address_State_TX = Me.Vendor_Address_State_TX
        m_Dto.Vendor_Address_Zip_TX = Me.Vendor_Address_Zip_TX
        m_Dto.Vendor_Address_Country_TX = Me.Vendor_Address_Country_TX
        m_Dto.Ship_To_Address_TX = Me.Ship_To_Address_TX
        m_Dto.Ship_To_Address_City_TX = Me.Ship_To_Address_City_TX
        m_Dto.Ship_To_Address_State_TX = Me.Ship_To_Address_State_TX
        m_Dto.Ship_To_Address_Zip_TX = Me.Ship_To_Address_Zip_TX
        m_Dto.Ship_To_Address_Country = Me.Ship_To_Address_Country
        m_Dto.Pay_To_Address_TX = Me.Pay_To_Address_TX
        m_Dto.Pay_To_Address_City_TX = Me.Pay_To_Address_City_TX
        m_Dto.Pay_To_Address_State_TX = Me.Pay_To_Address_State_TX
        m_Dto.Pay_To_Address_Zip_TX = Me.Pay_To_Address_Zip_TX
        ' This is the last field copied. GetChildDtos runs next, with m_Dto already fully filled.
        m_Dto.Pay_To_Address_Country = Me.Pay_To_Address_Country
        ' Child dtos are gathered after m_Dto already holds the new, fully filled dto.
        Me.GetChildDtos()

        ' The returned dto is the same instance held in m_Dto, so changes the caller makes to it
        ' are visible through m_Dto until the next GetDto or LoadDataFromDto replaces it.
        Return m_Dto

    End Function

    ''' <summary>
    ''' This copies only the field values. The clone does not receive IsDeleted, the parent list,
    ''' the stored dto, the edit snapshot or the original values. Its Original properties stay
    ''' Nothing until AcceptChanges is called on it.
    ''' </summary>
    Public Function GetClone() As TabletPurchaseOrder
        ' New() runs first, so LoadNew has already run before the initializer assigns anything.
        ' Each assignment below goes through the property setter and compares against whatever
        ' LoadNew left in place.
        Return New TabletPurchaseOrder() With { _
            .DtoGUID = Guid.NewGuid, _
            .PO_ID = Me.PO_ID, _
            .PO_No_TX = Me.PO_No_TX, _
            .Vendor_ID = Me.Vendor_ID, _
            .Vendor_Name_TX = Me.Vendor_Name_TX, _
            .Vendor_Address_ID = Me.Vendor_Address_ID, _
            .Ref_PO_Sts_CD = Me.Ref_PO_Sts_CD, _
            .PO_DT = Me.PO_DT, _
            .Ship_DT = Me.Ship_DT, _
            .Cancel_DT = Me.Cancel_DT, _
            .Ship_To_Warehouse_ID = Me.Ship_To_Warehouse_ID, _
            .Ship_To_Name_TX = Me.Ship_To_Name_TX, _
            .Ship_To_Address_ID = Me.Ship_To_Address_ID, _
            .Ref_Terms_ID = Me.Ref_Terms_ID, _
            .Pay_To_Vendor_ID = Me.Pay_To_Vendor_ID, _
            .Pay_To_Name_TX = Me.Pay_To_Name_TX, _
            .Pay_To_Address_ID = Me.Pay_To_Address_ID, _
            .Creat_DT = Me.Creat_DT, _
            .Creat_BY = Me.Creat_BY, _
            .Mod_DT = Me.Mod_DT, _
            .Mod_BY = Me.Mod_BY, _
            .Activ_YN = Me.Activ_YN, _
            .Own_BY = Me.Own_BY, _
            .Vendor_Order_No_TX = Me.Vendor_Order_No_TX, _
            .Vendor_Account_TX = Me.Vendor_Account_TX, _
            .Ship_Type_CD = Me.Ship_Type_CD, _
            .Notes_TX = Me.Notes_TX, _
            .Local_PO_ID = Me.Local_PO_ID, _
            .Vendor_Address_TX = Me.Vendor_Address_TX, _
            .Vendor_Address_City_TX = Me.Vendor_Address_City_TX, _
            .Vendor_Address_State_TX = Me.Vendor_Address_State_TX, _
            .Vendor_Address_Zip_TX = Me.Vendor_Address_Zip_TX, _
            .Vendor_Address_Country_TX = Me.Vendor_Address_Country_TX, _
            .Ship_To_Address_TX = Me.Ship_To_Address_TX, _
            .Ship_To_Address_City_TX = Me.Ship_To_Address_City_TX, _
            .Ship_To_Address_State_TX = Me.Ship_To_Address_State_TX, _
            .Ship_To_Address_Zip_TX = Me.Ship_To_Address_Zip_TX, _
            .Ship_To_Address_Country = Me.Ship_To_Address_Country, _
            .Pay_To_Address_TX = Me.Pay_To_Address_TX, _
            .Pay_To_Address_City_TX = Me.Pay_To_Address_City_TX, _
            .Pay_To_Address_State_TX = Me.Pay_To_Address_State_TX, _
            .Pay_To_Address_Zip_TX = Me.Pay_To_Address_Zip_TX, _
            .Pay_To_Address_Country = Me.Pay_To_Address_Country _
        }
    End Function


End Class
