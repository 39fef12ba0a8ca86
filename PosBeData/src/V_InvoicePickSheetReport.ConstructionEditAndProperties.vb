Imports GalriVik
Imports PosCommon

Partial Public Class V_InvoicePickSheetReport
    Inherits BaseBizDataObject

#Region " Construction "

    ''' <summary>
    ''' GetClone builds through this constructor, so a clone goes through LoadNew before any
    ''' property is set.
    ''' </summary>
    Public Sub New()
        ' Runs before anything else in the object, so when GetClone's object initializer assigns
        ' properties afterwards, each setter compares the incoming value with whatever LoadNew has
        ' left in the field, not with a value taken from the source object. Any state LoadNew
        ' prepares is therefore in place before the first NotifyPropertyChanged a clone raises.
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the backing fields directly, so no NotifyPropertyChanged is raised and the setter
    ''' rules are bypassed. For example, an empty string stays empty instead of being ignored
    ''' against Nothing. Unlike New(), this does not call LoadNew. The Original and Old snapshots
    ''' stay Nothing until AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New(
        ByVal nInvoice_Dtl_ID As System.Nullable(Of System.Decimal),
        ByVal nInvoice_ID As System.Nullable(Of System.Decimal),
        ByVal nItem_ID As System.Nullable(Of System.Decimal),
        ByVal nQty_NR As System.Nullable(Of System.Decimal),
        ByVal nLocation_ID As System.Nullable(Of System.Decimal),
        ByVal nCreat_DT As System.Nullable(Of System.DateTime),
        ByVal nCreat_BY As System.String,
        ByVal nMod_DT As System.Nullable(Of System.DateTime),
        ByVal nMod_BY As System.String,
        ByVal nActiv_YN As System.String,
        ByVal nStyle_TX As System.String,
        ByVal nSize_TX As System.String,
        ByVal nMfg_ID As System.Nullable(Of System.Decimal),
        ByVal nColor_ID As System.Nullable(Of System.Decimal),
        ByVal nVendor_Name_TX As System.String,
        ByVal nColor_Name_TX As System.String,
        ByVal nItemNum As System.String,
        ByVal nRef_Unit_CD As System.Nullable(Of System.Decimal),
        ByVal nName_TX As System.String,
        ByVal nSourceLocation As System.String,
        ByVal nSource_Warehouse_ID As System.Nullable(Of System.Decimal),
        ByVal nSource_Location_Order_NR As System.Nullable(Of System.Decimal),
        ByVal nQty_Available_Nr As System.Nullable(Of System.Decimal),
        ByVal nCategory_Name_TX As System.String,
        ByVal nDept_Name_TX As System.String,
        ByVal nCategory_ID As System.Nullable(Of System.Decimal),
        ByVal nDept_ID As System.Nullable(Of System.Decimal),
        ByVal nSubCategory_Name_Tx As System.String,
        ByVal nSub_Category_ID As System.Nullable(Of System.Decimal),
        ByVal nSell_Price_Nr As System.Nullable(Of System.Decimal),
        ByVal nExp_DT As System.Nullable(Of System.DateTime),
        ByVal nDiscount_DT As System.Nullable(Of System.DateTime),
        ByVal nLast_Sellable_DT As System.Nullable(Of System.DateTime),
        ByVal nSource_Warehouse As System.String,
        ByVal nCost_NR As System.Nullable(Of System.Decimal),
        ByVal norder_qty_nr As System.Nullable(Of System.Decimal),
        ByVal nSpecial_Price_NR As System.Nullable(Of System.Decimal),
        ByVal nOrdered_NR As System.Nullable(Of System.Decimal),
        ByVal nLast_Received_DT As System.Nullable(Of System.DateTime),
        ByVal nCurrent_Min_Order_Qty_NR As System.Nullable(Of System.Decimal),
        ByVal nOrder_Multiple_NR As System.Nullable(Of System.Decimal),
        ByVal nSkid_NR As System.Nullable(Of System.Decimal),
        ByVal nInvoiceNo_TX As System.String)

        ' Each parameter maps to the field of the same name. AcceptChanges, BeginEdit, CancelEdit,
        ' LoadDataFromDto, GetDto and GetClone all copy this same set of fields. A field added in
        ' one place has to be added in all of them.
        Me.m_Invoice_Dtl_ID = nInvoice_Dtl_ID
        ' Nullable arguments are stored exactly as given. An empty Nullable leaves Invoice_ID
        ' reading Nothing, and a value such as 7.0 keeps its scale because no equality test runs
        ' here. The setter, by contrast, would skip 7.0 if 7 were already stored.
        Me.m_Invoice_ID = nInvoice_ID
        Me.m_Item_ID = nItem_ID
        ' Quantities are taken without any range check, so zero and negative values are stored
        ' like any other Decimal. Nothing in this constructor relates Qty_NR to Qty_Available_Nr,
        ' Ordered_NR or any other quantity field.
        Me.m_Qty_NR = nQty_NR
        Me.m_Location_ID = nLocation_ID
        ' DateTime arguments keep their Kind as passed because no comparison runs here. Through
        ' the setter, a date equal in ticks to the stored one would be skipped even if its Kind
        ' differed.
        Me.m_Creat_DT = nCreat_DT
        ' String arguments are stored by reference with no trimming or case change, so " abc "
        ' comes back from Creat_BY exactly as passed, spaces included.
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Style_TX = nStyle_TX
        Me.m_Size_TX = nSize_TX
        Me.m_Mfg_ID = nMfg_ID
        Me.m_Color_ID = nColor_ID
        Me.m_Vendor_Name_TX = nVendor_Name_TX
        Me.m_Color_Name_TX = nColor_Name_TX
        Me.m_ItemNum = nItemNum
        Me.m_Ref_Unit_CD = nRef_Unit_CD
        Me.m_Name_TX = nName_TX
        Me.m_SourceLocation = nSourceLocation
        Me.m_Source_Warehouse_ID = nSource_Warehouse_ID
        Me.m_Source_Location_Order_NR = nSource_Location_Order_NR
        Me.m_Qty_Available_Nr = nQty_Available_Nr
        Me.m_Category_Name_TX = nCategory_Name_TX
        Me.m_Dept_Name_TX = nDept_Name_TX
        Me.m_Category_ID = nCategory_ID
        Me.m_Dept_ID = nDept_ID
        Me.m_SubCategory_Name_Tx = nSubCategory_Name_Tx
        Me.m_Sub_Category_ID = nSub_Category_ID
        Me.m_Sell_Price_Nr = nSell_Price_Nr
        Me.m_Exp_DT = nExp_DT
        Me.m_Discount_DT = nDiscount_DT
        Me.m_Last_Sellable_DT = nLast_Sellable_DT
        Me.m_Source_Warehouse = nSource_Warehouse
        Me.m_Cost_NR = nCost_NR
        ' order_qty_nr is stored even when it is 0 or Nothing. No value passed to this constructor
        ' is checked against any other field.
        Me.m_order_qty_nr = norder_qty_nr
        Me.m_Special_Price_NR = nSpecial_Price_NR
        Me.m_Ordered_NR = nOrdered_NR
        Me.m_Last_Received_DT = nLast_Received_DT
        Me.m_Current_Min_Order_Qty_NR = nCurrent_Min_Order_Qty_NR
        Me.m_Order_Multiple_NR = nOrder_Multiple_NR
        Me.m_Skid_NR = nSkid_NR
        ' Last of the direct assignments. m_DtoGUID, m_Dto and m_ParentList are not assigned by
        ' this constructor, and the Org and Old fields stay unset too, so the object has no edit
        ' snapshot and no accepted snapshot yet.
        Me.m_InvoiceNo_TX = nInvoiceNo_TX


    End Sub

#End Region

#Region " ParentList "
    ''' <summary>
    ''' Friend, so code in this assembly can set it without going through the property. CancelEdit
    ''' removes a new object from this list, and Locations_No_Inventory reads its DataManager.
    ''' </summary>
    Friend m_ParentList As V_InvoicePickSheetReportCollection

    ''' <summary>
    ''' Setting this only stores the reference. It does not add the object to the collection.
    ''' </summary>
    Public Property ParentList() As V_InvoicePickSheetReportCollection
        Get
            ' Returns the reference last stored, or Nothing if none was ever set. The getter does
            ' no lookup, and it does not check that the collection actually holds this object.
            Return m_ParentList
        End Get
        Set(ByVal value As V_InvoicePickSheetReportCollection)
            ' Storing Nothing here clears the back-reference. After that, CancelEdit on a new
            ' object skips its Remove call, because its Nothing test on m_ParentList fails.
            m_ParentList = value
        End Set
    End Property
#End Region

#Region " AcceptChanges "

    ''' <summary>
    ''' Copies every live field into its Original value before the base class accepts. IsSoldOut is
    ''' not among them and has no Original value. The Org fields are written only here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Nullable values are copied by value and strings are immutable. So when a setter later
        ' changes m_Invoice_Dtl_ID, it replaces only the live field and this Org copy keeps the
        ' accepted value.
        Me.m_OrgInvoice_Dtl_ID = Me.m_Invoice_Dtl_ID
        Me.m_OrgInvoice_ID = Me.m_Invoice_ID
        Me.m_OrgItem_ID = Me.m_Item_ID
        ' Example: Qty_NR loaded as 5 and accepted, then set to 8. OriginalQty_NR keeps reading 5
        ' until the next AcceptChanges runs, and then this assignment moves it to 8.
        Me.m_OrgQty_NR = Me.m_Qty_NR
        Me.m_OrgLocation_ID = Me.m_Location_ID
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgStyle_TX = Me.m_Style_TX
        Me.m_OrgSize_TX = Me.m_Size_TX
        Me.m_OrgMfg_ID = Me.m_Mfg_ID
        Me.m_OrgColor_ID = Me.m_Color_ID
        Me.m_OrgVendor_Name_TX = Me.m_Vendor_Name_TX
        Me.m_OrgColor_Name_TX = Me.m_Color_Name_TX
        Me.m_OrgItemNum = Me.m_ItemNum
        Me.m_OrgRef_Unit_CD = Me.m_Ref_Unit_CD
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgSourceLocation = Me.m_SourceLocation
        Me.m_OrgSource_Warehouse_ID = Me.m_Source_Warehouse_ID
        Me.m_OrgSource_Location_Order_NR = Me.m_Source_Location_Order_NR
        Me.m_OrgQty_Available_Nr = Me.m_Qty_Available_Nr
        Me.m_OrgCategory_Name_TX = Me.m_Category_Name_TX
        Me.m_OrgDept_Name_TX = Me.m_Dept_Name_TX
        Me.m_OrgCategory_ID = Me.m_Category_ID
        Me.m_OrgDept_ID = Me.m_Dept_ID
        Me.m_OrgSubCategory_Name_Tx = Me.m_SubCategory_Name_Tx
        Me.m_OrgSub_Category_ID = Me.m_Sub_Category_ID
        Me.m_OrgSell_Price_Nr = Me.m_Sell_Price_Nr
        Me.m_OrgExp_DT = Me.m_Exp_DT
        Me.m_OrgDiscount_DT = Me.m_Discount_DT
        Me.m_OrgLast_Sellable_DT = Me.m_Last_Sellable_DT
        Me.m_OrgSource_Warehouse = Me.m_Source_Warehouse
        Me.m_OrgCost_NR = Me.m_Cost_NR
        ' Example: order_qty_nr is 12 at the last accept and 24 now. This copies 24, and
        ' Originalorder_qty_nr no longer reports 12 after the call.
        Me.m_Orgorder_qty_nr = Me.m_order_qty_nr
        Me.m_OrgSpecial_Price_NR = Me.m_Special_Price_NR
        Me.m_OrgOrdered_NR = Me.m_Ordered_NR
        Me.m_OrgLast_Received_DT = Me.m_Last_Received_DT
        Me.m_OrgCurrent_Min_Order_Qty_NR = Me.m_Current_Min_Order_Qty_NR
        Me.m_OrgOrder_Multiple_NR = Me.m_Order_Multiple_NR
        Me.m_OrgSkid_NR = Me.m_Skid_NR
        Me.m_OrgInvoiceNo_TX = Me.m_InvoiceNo_TX

        ' Runs after the snapshot, so the Original values are already current while the base class
        ' accepts.
        MyBase.AcceptChanges()

    End Sub
#End Region

#Region " BeginEdit "

    ''' <summary>
    ''' Only the first call stores the Old values. Further calls while m_Editing is True keep that
    ''' first snapshot, so CancelEdit undoes back to where editing began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Example: BeginEdit while Ordered_NR is 3, set it to 6, call BeginEdit again, then set it
        ' to 9. The second call skips this block, so CancelEdit restores 3, not 6.
        If Not Me.m_Editing Then

            ' The Old copies are read from the live fields directly, not through the getters. They
            ' therefore record values that came from the field constructor or from a previous
            ' CancelEdit, as well as values set through the setters.
            Me.m_OldInvoice_Dtl_ID = Me.m_Invoice_Dtl_ID
            Me.m_OldInvoice_ID = Me.m_Invoice_ID
            Me.m_OldItem_ID = Me.m_Item_ID
            Me.m_OldQty_NR = Me.m_Qty_NR
            Me.m_OldLocation_ID = Me.m_Location_ID
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldStyle_TX = Me.m_Style_TX
            Me.m_OldSize_TX = Me.m_Size_TX
            Me.m_OldMfg_ID = Me.m_Mfg_ID
            Me.m_OldColor_ID = Me.m_Color_ID
            Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
            Me.m_OldColor_Name_TX = Me.m_Color_Name_TX
            Me.m_OldItemNum = Me.m_ItemNum
            Me.m_OldRef_Unit_CD = Me.m_Ref_Unit_CD
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldSourceLocation = Me.m_SourceLocation
            Me.m_OldSource_Warehouse_ID = Me.m_Source_Warehouse_ID
            Me.m_OldSource_Location_Order_NR = Me.m_Source_Location_Order_NR
            Me.m_OldQty_Available_Nr = Me.m_Qty_Available_Nr
            Me.m_OldCategory_Name_TX = Me.m_Category_Name_TX
            Me.m_OldDept_Name_TX = Me.m_Dept_Name_TX
            Me.m_OldCategory_ID = Me.m_Category_ID
            Me.m_OldDept_ID = Me.m_Dept_ID
            Me.m_OldSubCategory_Name_Tx = Me.m_SubCategory_Name_Tx
            Me.m_OldSub_Category_ID = Me.m_Sub_Category_ID
            Me.m_OldSell_Price_Nr = Me.m_Sell_Price_Nr
            Me.m_OldExp_DT = Me.m_Exp_DT
            Me.m_OldDiscount_DT = Me.m_Discount_DT
            Me.m_OldLast_Sellable_DT = Me.m_Last_Sellable_DT
            Me.m_OldSource_Warehouse = Me.m_Source_Warehouse
            Me.m_OldCost_NR = Me.m_Cost_NR
            Me.m_Oldorder_qty_nr = Me.m_order_qty_nr
            Me.m_OldSpecial_Price_NR = Me.m_Special_Price_NR
            Me.m_OldOrdered_NR = Me.m_Ordered_NR
            Me.m_OldLast_Received_DT = Me.m_Last_Received_DT
            Me.m_OldCurrent_Min_Order_Qty_NR = Me.m_Current_Min_Order_Qty_NR
            Me.m_OldOrder_Multiple_NR = Me.m_Order_Multiple_NR
            Me.m_OldSkid_NR = Me.m_Skid_NR
            ' The snapshot covers the 43 data fields. m_DtoGUID, m_Dto, m_ParentList and the
            ' base-class flags are not part of it, so a later CancelEdit leaves all of them as
            ' they are.
            Me.m_OldInvoiceNo_TX = Me.m_InvoiceNo_TX

        End If

        ' Set on every call; a repeated call just leaves it True.
        Me.m_Editing = True
    End Sub
#End Region

#Region " CancelEdit "

    ''' <summary>
    ''' Restores the values saved by BeginEdit by assigning the backing fields directly. This method
    ''' raises no NotifyPropertyChanged for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Without a prior BeginEdit there is no snapshot, so the current values are kept.
        If Me.m_Editing Then

            ' Invoice_Dtl_ID is restored too, so a key set during the edit is rolled back. The
            ' unit fields roll back as well, and the case properties derived from them follow.
            Me.m_Invoice_Dtl_ID = Me.m_OldInvoice_Dtl_ID
            ' The restore writes the fields directly and skips the setters' equal-value test. A
            ' field that never changed during the edit is simply rewritten with the same value.
            Me.m_Invoice_ID = Me.m_OldInvoice_ID
            Me.m_Item_ID = Me.m_OldItem_ID
            ' Example: Qty_NR is 5 at BeginEdit and set to 8 during the edit. After this
            ' assignment Qty_NR reads 5 again. OriginalQty_NR is not involved in the edit or the
            ' cancel and keeps its accepted value.
            Me.m_Qty_NR = Me.m_OldQty_NR
            Me.m_Location_ID = Me.m_OldLocation_ID
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Style_TX = Me.m_OldStyle_TX
            Me.m_Size_TX = Me.m_OldSize_TX
            Me.m_Mfg_ID = Me.m_OldMfg_ID
            Me.m_Color_ID = Me.m_OldColor_ID
            Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
            Me.m_Color_Name_TX = Me.m_OldColor_Name_TX
            Me.m_ItemNum = Me.m_OldItemNum
            Me.m_Ref_Unit_CD = Me.m_OldRef_Unit_CD
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_SourceLocation = Me.m_OldSourceLocation
            Me.m_Source_Warehouse_ID = Me.m_OldSource_Warehouse_ID
            Me.m_Source_Location_Order_NR = Me.m_OldSource_Location_Order_NR
            Me.m_Qty_Available_Nr = Me.m_OldQty_Available_Nr
            Me.m_Category_Name_TX = Me.m_OldCategory_Name_TX
            Me.m_Dept_Name_TX = Me.m_OldDept_Name_TX
            Me.m_Category_ID = Me.m_OldCategory_ID
            Me.m_Dept_ID = Me.m_OldDept_ID
            Me.m_SubCategory_Name_Tx = Me.m_OldSubCategory_Name_Tx
            Me.m_Sub_Category_ID = Me.m_OldSub_Category_ID
            Me.m_Sell_Price_Nr = Me.m_OldSell_Price_Nr
            Me.m_Exp_DT = Me.m_OldExp_DT
            Me.m_Discount_DT = Me.m_OldDiscount_DT
            Me.m_Last_Sellable_DT = Me.m_OldLast_Sellable_DT
            Me.m_Source_Warehouse = Me.m_OldSource_Warehouse
            Me.m_Cost_NR = Me.m_OldCost_NR
            ' order_qty_nr and the quantity fields all come back from the one BeginEdit snapshot.
            ' Values read together after the cancel therefore match each other as they stood when
            ' editing began.
            Me.m_order_qty_nr = Me.m_Oldorder_qty_nr
            Me.m_Special_Price_NR = Me.m_OldSpecial_Price_NR
            Me.m_Ordered_NR = Me.m_OldOrdered_NR
            Me.m_Last_Received_DT = Me.m_OldLast_Received_DT
            Me.m_Current_Min_Order_Qty_NR = Me.m_OldCurrent_Min_Order_Qty_NR
            Me.m_Order_Multiple_NR = Me.m_OldOrder_Multiple_NR
            Me.m_Skid_NR = Me.m_OldSkid_NR
            Me.m_InvoiceNo_TX = Me.m_OldInvoiceNo_TX

        End If

        ' Runs whether or not editing was under way. A new object that is cancelled leaves its
        ' parent list even if BeginEdit was never called. m_ParentList itself is left pointing at
        ' the list after the removal.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            ' Remove runs before m_Editing is cleared, so this object still has m_Editing True
            ' while the list handles the removal. The back-reference is read at the moment of the
            ' call, so a ParentList changed during the edit decides which list is asked.
            Me.m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub
#End Region

#Region " Properties "

#Region " Icontract "

    ''' <summary>
    ''' Holds the DTO last loaded, or the one last built by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_InvoicePickSheetReport

    ''' <summary>
    ''' Carried to and from the DTO. GetClone gives the copy a new Guid, so a copy never shares its
    ''' source's value.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Unlike the data properties, changing this raises no NotifyPropertyChanged.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            ' Returns the stored Guid with no fallback. An object that was never loaded, cloned or
            ' given a DtoGUID reads the field's initial value.
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            ' Any Guid is stored as given, with no equality test and no uniqueness check.
            ' LoadDataFromDto and GetClone both write the value through this setter.
            Me.m_DtoGUID = value
        End Set
    End Property

#End Region

#Region " Invoice_Dtl_ID "
    ''' <summary>
    ''' Each field has three values. Org holds the value at the last AcceptChanges, Old the value at
    ''' BeginEdit, and the unprefixed field the live value.
    ''' </summary>
    Private m_OrgInvoice_Dtl_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Written only in BeginEdit and read only in CancelEdit. Outside an edit it holds whatever the
    ''' most recent first BeginEdit copied, or nothing if BeginEdit never ran.
    ''' </summary>
    Private m_OldInvoice_Dtl_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Also the PkId, so while this is null PkId returns Nothing.
    ''' </summary>
    Private m_Invoice_Dtl_ID As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' This is the value PkId returns. Within this class it changes through this setter, through
    ''' the field constructor and through CancelEdit. LoadDataFromDto and GetClone reach it through
    ''' the setter.
    ''' </summary>
    Public Property Invoice_Dtl_ID() As System.Nullable(Of System.Decimal)
        Get
            ' Returns a new Nullable holding the same value, which reads the same as returning the
            ' field. It returns Nothing when unset. The other Nullable getters use this same form.
            If Not Me.m_Invoice_Dtl_ID.HasValue Then
                ' Returning Nothing from a getter typed Nullable(Of Decimal) gives an empty
                ' Nullable. Callers see HasValue False, not a zero.
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Invoice_Dtl_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' A value is stored, and NotifyPropertyChanged raised, only on a change: null to a
            ' value, a value to null, or one value to a different one. Setting the same value
            ' again does nothing. Decimal equality is numeric, so 1.00 set over 1.0 keeps 1.0 with
            ' its scale. Every Nullable setter below follows this rule.
            If Value.HasValue And Not Me.m_Invoice_Dtl_ID.HasValue Then
                ' Example: the key is unset and 1001 arrives. This first branch stores 1001 and
                ' raises one notification for Invoice_Dtl_ID.
                Me.m_Invoice_Dtl_ID = Value
                Me.NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf Me.m_Invoice_Dtl_ID.HasValue And Not Value.HasValue Then
                ' Example: the key is 1001 and Nothing arrives. The field empties, and from then
                ' on PkId returns Nothing until a key is set again.
                Me.m_Invoice_Dtl_ID = Value
                Me.NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf Value.HasValue AndAlso Me.m_Invoice_Dtl_ID.HasValue AndAlso Not Value.Equals(Me.m_Invoice_Dtl_ID) Then
                ' Example: the key is 1001 and 1002 arrives. It is stored and notified. Sending
                ' 1002 a second time matches none of the three branches, so the setter does
                ' nothing.
                Me.m_Invoice_Dtl_ID = Value
                Me.NotifyPropertyChanged("Invoice_Dtl_ID")
            End If
        End Set
    End Property

#End Region

#Region " Invoice_ID "
    Private m_OrgInvoice_ID As System.Nullable(Of System.Decimal)
    Private m_OldInvoice_ID As System.Nullable(Of System.Decimal)
    Private m_Invoice_ID As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Invoice_ID is not part of PkId. Changing it leaves the object's key, and any lookup by PkId,
    ''' exactly as it was.
    ''' </summary>
    Public Property Invoice_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Invoice_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Invoice_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' VB's And evaluates both operands, which is harmless in the first two branches
            ' because HasValue never throws. The third branch uses AndAlso, so Equals runs only
            ' once both sides are known to hold values.
            If Value.HasValue And Not Me.m_Invoice_ID.HasValue Then
                Me.m_Invoice_ID = Value
                Me.NotifyPropertyChanged("Invoice_ID")
            ElseIf Me.m_Invoice_ID.HasValue And Not Value.HasValue Then
                Me.m_Invoice_ID = Value
                Me.NotifyPropertyChanged("Invoice_ID")
            ElseIf Value.HasValue AndAlso Me.m_Invoice_ID.HasValue AndAlso Not Value.Equals(Me.m_Invoice_ID) Then
                Me.m_Invoice_ID = Value
                Me.NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

#End Region

#Region " Item_ID "
    Private m_OrgItem_ID As System.Nullable(Of System.Decimal)
    Private m_OldItem_ID As System.Nullable(Of System.Decimal)
    Private m_Item_ID As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Filters the location query in Locations_No_Inventory, together with Source_Warehouse_ID.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Item_ID.HasValue Then
                Me.m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Me.m_Item_ID.HasValue And Not Value.HasValue Then
                Me.m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso Not Value.Equals(Me.m_Item_ID) Then
                ' Example: Item_ID 55 set to 56 stores 56 and raises Item_ID once. Setting 56
                ' again afterwards changes nothing and raises nothing.
                Me.m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

#End Region

#Region " Qty_NR "
    Private m_OrgQty_NR As System.Nullable(Of System.Decimal)
    Private m_OldQty_NR As System.Nullable(Of System.Decimal)
    Private m_Qty_NR As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Held in units. PickedCasesUnbound reads and writes it in cases by order_qty_nr.
    ''' </summary>
    Public Property Qty_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Setting 0 over Nothing counts as a change, so 0 is stored and notified. The setter
            ' accepts any Decimal, negatives included, and checks no range.
            If Value.HasValue And Not Me.m_Qty_NR.HasValue Then
                Me.m_Qty_NR = Value
                Me.NotifyPropertyChanged("Qty_NR")
            ElseIf Me.m_Qty_NR.HasValue And Not Value.HasValue Then
                Me.m_Qty_NR = Value
                Me.NotifyPropertyChanged("Qty_NR")
            ElseIf Value.HasValue AndAlso Me.m_Qty_NR.HasValue AndAlso Not Value.Equals(Me.m_Qty_NR) Then
                ' Example: Qty_NR 5 set to 7 stores 7. Setting 7 again later finds the values
                ' equal, so the field is left alone and no notification is raised.
                Me.m_Qty_NR = Value
                Me.NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

#End Region

#Region " Location_ID "
    Private m_OrgLocation_ID As System.Nullable(Of System.Decimal)
    Private m_OldLocation_ID As System.Nullable(Of System.Decimal)
    Private m_Location_ID As System.Nullable(Of System.Decimal)

    Public Property Location_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Location_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Location_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Example: Location_ID unset and 12 arrives. This branch stores 12. Sending Nothing
            ' afterwards empties it again through the second branch.
            If Value.HasValue And Not Me.m_Location_ID.HasValue Then
                Me.m_Location_ID = Value
                Me.NotifyPropertyChanged("Location_ID")
            ElseIf Me.m_Location_ID.HasValue And Not Value.HasValue Then
                Me.m_Location_ID = Value
                Me.NotifyPropertyChanged("Location_ID")
            ElseIf Value.HasValue AndAlso Me.m_Location_ID.HasValue AndAlso Not Value.Equals(Me.m_Location_ID) Then
                Me.m_Location_ID = Value
                Me.NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property

#End Region

#Region " Creat_DT "
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_DT As System.Nullable(Of System.DateTime)

    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not Me.m_Creat_DT.HasValue Then
                Return Nothing
            Else
                ' The DateTime goes back out with its Kind and ticks unchanged. Only the Nullable
                ' wrapper is rebuilt.
                Return New System.Nullable(Of System.DateTime)(Me.m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' DateTime follows the same rule. Equality compares ticks only, so a value that
            ' differs only in Kind is not stored.
            If Value.HasValue And Not Me.m_Creat_DT.HasValue Then
                ' Example: Creat_DT unset and a date arrives. This branch stores the date and
                ' notifies, whatever its Kind.
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
                ' Setting Nothing over a stored date empties the field and notifies, the same way
                ' the Decimal fields behave.
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not Value.Equals(Me.m_Creat_DT) Then
                ' Two dates one second apart differ in ticks, so the later one replaces the
                ' earlier and a notification is raised.
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

#End Region

#Region " Creat_BY "
    Private m_OrgCreat_BY As System.String
    Private m_OldCreat_BY As System.String
    Private m_Creat_BY As System.String

    Public Property Creat_BY() As System.String
        Get
            ' Returns the reference held, so "" and Nothing come back exactly as stored. The
            ' getter never turns one into the other.
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As System.String)
            ' Nothing and the empty string count as the same value. Setting "" over Nothing, or
            ' Nothing over "", stores nothing and raises no notification. Setting "" over a
            ' non-empty value does store "". Other changes use ordinal, case-sensitive comparison,
            ' so "abc" over "ABC" is a change. Every String setter below follows this rule.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                ' Once the field holds "", setting Nothing over it finds both sides empty and
                ' matches no branch. The field keeps "", and the getter goes on returning ""
                ' rather than Nothing.
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                ' Whitespace counts as content. " " is neither null nor empty, so it replaces a
                ' non-empty value, or fills an empty one, like any other text.
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

#End Region

#Region " Mod_DT "
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_DT As System.Nullable(Of System.DateTime)

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not Me.m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(Me.m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            If Value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not Value.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT) Then
                ' Example: Mod_DT set from one date to another equal date built separately. The
                ' values compare equal, so the original instance is kept and nothing is raised.
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

#End Region

#Region " Mod_BY "
    Private m_OrgMod_BY As System.String
    Private m_OldMod_BY As System.String
    Private m_Mod_BY As System.String

    Public Property Mod_BY() As System.String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As System.String)
            ' Example: Mod_BY is Nothing and "ABC" arrives. This first branch stores "ABC" and
            ' notifies. A later "ABC" matches no branch and is ignored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

#End Region

#Region " Activ_YN "
    Private m_OrgActiv_YN As System.String
    Private m_OldActiv_YN As System.String
    Private m_Activ_YN As System.String

    Public Property Activ_YN() As System.String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                ' Equals is called on the incoming string only after both sides are known to be
                ' non-empty. The call therefore never runs on Nothing.
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

#End Region

#Region " Style_TX "
    Private m_OrgStyle_TX As System.String
    Private m_OldStyle_TX As System.String
    Private m_Style_TX As System.String

    Public Property Style_TX() As System.String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal Value As System.String)
            ' String.IsNullOrEmpty accepts Nothing. That is why the first two tests can use And
            ' and evaluate both sides without failing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Style_TX) Then
                Me.m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Style_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Style_TX) AndAlso Not Value.Equals(Me.m_Style_TX) Then
                Me.m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

#End Region

#Region " Size_TX "
    Private m_OrgSize_TX As System.String
    Private m_OldSize_TX As System.String
    Private m_Size_TX As System.String

    Public Property Size_TX() As System.String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Size_TX) Then
                Me.m_Size_TX = Value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Size_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Size_TX = Value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Size_TX) AndAlso Not Value.Equals(Me.m_Size_TX) Then
                Me.m_Size_TX = Value
                Me.NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

#End Region

#Region " Mfg_ID "
    Private m_OrgMfg_ID As System.Nullable(Of System.Decimal)
    Private m_OldMfg_ID As System.Nullable(Of System.Decimal)
    Private m_Mfg_ID As System.Nullable(Of System.Decimal)

    Public Property Mfg_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Setting Nothing over Nothing matches no branch. No value is stored and no
            ' notification is raised.
            If Value.HasValue And Not Me.m_Mfg_ID.HasValue Then
                Me.m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf Me.m_Mfg_ID.HasValue And Not Value.HasValue Then
                Me.m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue AndAlso Me.m_Mfg_ID.HasValue AndAlso Not Value.Equals(Me.m_Mfg_ID) Then
                Me.m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

#End Region

#Region " Color_ID "
    Private m_OrgColor_ID As System.Nullable(Of System.Decimal)
    Private m_OldColor_ID As System.Nullable(Of System.Decimal)
    Private m_Color_ID As System.Nullable(Of System.Decimal)

    Public Property Color_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Color_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Color_ID.HasValue Then
                Me.m_Color_ID = Value
                Me.NotifyPropertyChanged("Color_ID")
            ElseIf Me.m_Color_ID.HasValue And Not Value.HasValue Then
                Me.m_Color_ID = Value
                Me.NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue AndAlso Me.m_Color_ID.HasValue AndAlso Not Value.Equals(Me.m_Color_ID) Then
                Me.m_Color_ID = Value
                Me.NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

#End Region

#Region " Vendor_Name_TX "
    Private m_OrgVendor_Name_TX As System.String
    Private m_OldVendor_Name_TX As System.String
    Private m_Vendor_Name_TX As System.String

    Public Property Vendor_Name_TX() As System.String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Vendor_Name_TX) Then
                Me.m_Vendor_Name_TX = Value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Vendor_Name_TX = Value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) AndAlso Not Value.Equals(Me.m_Vendor_Name_TX) Then
                Me.m_Vendor_Name_TX = Value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

#End Region

#Region " Color_Name_TX "
    Private m_OrgColor_Name_TX As System.String
    Private m_OldColor_Name_TX As System.String
    Private m_Color_Name_TX As System.String

    Public Property Color_Name_TX() As System.String
        Get
            Return Me.m_Color_Name_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Color_Name_TX) Then
                Me.m_Color_Name_TX = Value
                Me.NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Color_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Color_Name_TX = Value
                Me.NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Color_Name_TX) AndAlso Not Value.Equals(Me.m_Color_Name_TX) Then
                Me.m_Color_Name_TX = Value
                Me.NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property

#End Region

#Region " ItemNum "
    Private m_OrgItemNum As System.String
    Private m_OldItemNum As System.String
    Private m_ItemNum As System.String

    Public Property ItemNum() As System.String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal Value As System.String)
            ' ItemNum is compared as text, not as a number. "007" and "7" are different strings,
            ' so either one replaces the other and a notification is raised.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_ItemNum) Then
                Me.m_ItemNum = Value
                Me.NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Me.m_ItemNum) And String.IsNullOrEmpty(Value) Then
                Me.m_ItemNum = Value
                Me.NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_ItemNum) AndAlso Not Value.Equals(Me.m_ItemNum) Then
                Me.m_ItemNum = Value
                Me.NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property

#End Region

#Region " Ref_Unit_CD "
    Private m_OrgRef_Unit_CD As System.Nullable(Of System.Decimal)
    Private m_OldRef_Unit_CD As System.Nullable(Of System.Decimal)
    Private m_Ref_Unit_CD As System.Nullable(Of System.Decimal)

    Public Property Ref_Unit_CD() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Ref_Unit_CD.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Ref_Unit_CD.HasValue Then
                Me.m_Ref_Unit_CD = Value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Me.m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
                Me.m_Ref_Unit_CD = Value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue AndAlso Me.m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(Me.m_Ref_Unit_CD) Then
                Me.m_Ref_Unit_CD = Value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

#End Region

#Region " Name_TX "
    Private m_OrgName_TX As System.String
    Private m_OldName_TX As System.String
    Private m_Name_TX As System.String

    Public Property Name_TX() As System.String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not Value.Equals(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

#End Region

#Region " SourceLocation "
    Private m_OrgSourceLocation As System.String
    Private m_OldSourceLocation As System.String
    Private m_SourceLocation As System.String

    Public Property SourceLocation() As System.String
        Get
            Return Me.m_SourceLocation
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_SourceLocation) Then
                Me.m_SourceLocation = Value
                Me.NotifyPropertyChanged("SourceLocation")
            ElseIf Not String.IsNullOrEmpty(Me.m_SourceLocation) And String.IsNullOrEmpty(Value) Then
                Me.m_SourceLocation = Value
                Me.NotifyPropertyChanged("SourceLocation")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_SourceLocation) AndAlso Not Value.Equals(Me.m_SourceLocation) Then
                Me.m_SourceLocation = Value
                Me.NotifyPropertyChanged("SourceLocation")
            End If
        End Set
    End Property

#End Region

#Region " Source_Warehouse_ID "
    Private m_OrgSource_Warehouse_ID As System.Nullable(Of System.Decimal)
    Private m_OldSource_Warehouse_ID As System.Nullable(Of System.Decimal)
    Private m_Source_Warehouse_ID As System.Nullable(Of System.Decimal)

    Public Property Source_Warehouse_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Source_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Source_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' The setter checks nothing against SourceLocation or Source_Warehouse. Each of these
            ' three fields changes on its own.
            If Value.HasValue And Not Me.m_Source_Warehouse_ID.HasValue Then
                Me.m_Source_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Source_Warehouse_ID")
            ElseIf Me.m_Source_Warehouse_ID.HasValue And Not Value.HasValue Then
                Me.m_Source_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Source_Warehouse_ID")
            ElseIf Value.HasValue AndAlso Me.m_Source_Warehouse_ID.HasValue AndAlso Not Value.Equals(Me.m_Source_Warehouse_ID) Then
                Me.m_Source_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Source_Warehouse_ID")
            End If
        End Set
    End Property

#End Region

#Region " Source_Location_Order_NR "
    Private m_OrgSource_Location_Order_NR As System.Nullable(Of System.Decimal)
    Private m_OldSource_Location_Order_NR As System.Nullable(Of System.Decimal)
    Private m_Source_Location_Order_NR As System.Nullable(Of System.Decimal)

    Public Property Source_Location_Order_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Source_Location_Order_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Source_Location_Order_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Source_Location_Order_NR.HasValue Then
                Me.m_Source_Location_Order_NR = Value
                Me.NotifyPropertyChanged("Source_Location_Order_NR")
            ElseIf Me.m_Source_Location_Order_NR.HasValue And Not Value.HasValue Then
                Me.m_Source_Location_Order_NR = Value
                Me.NotifyPropertyChanged("Source_Location_Order_NR")
            ElseIf Value.HasValue AndAlso Me.m_Source_Location_Order_NR.HasValue AndAlso Not Value.Equals(Me.m_Source_Location_Order_NR) Then
                Me.m_Source_Location_Order_NR = Value
                Me.NotifyPropertyChanged("Source_Location_Order_NR")
            End If
        End Set
    End Property

#End Region

#Region " Qty_Available_Nr "
    Private m_OrgQty_Available_Nr As System.Nullable(Of System.Decimal)
    Private m_OldQty_Available_Nr As System.Nullable(Of System.Decimal)
    Private m_Qty_Available_Nr As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Held in units. Qty_Available_Cases divides it by order_qty_nr.
    ''' </summary>
    Public Property Qty_Available_Nr() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Qty_Available_Nr.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Qty_Available_Nr.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Qty_Available_Nr.HasValue Then
                Me.m_Qty_Available_Nr = Value
                Me.NotifyPropertyChanged("Qty_Available_Nr")
            ElseIf Me.m_Qty_Available_Nr.HasValue And Not Value.HasValue Then
                Me.m_Qty_Available_Nr = Value
                Me.NotifyPropertyChanged("Qty_Available_Nr")
            ElseIf Value.HasValue AndAlso Me.m_Qty_Available_Nr.HasValue AndAlso Not Value.Equals(Me.m_Qty_Available_Nr) Then
                Me.m_Qty_Available_Nr = Value
                Me.NotifyPropertyChanged("Qty_Available_Nr")
            End If
        End Set
    End Property

#End Region

#Region " Category_Name_TX "
    Private m_OrgCategory_Name_TX As System.String
    Private m_OldCategory_Name_TX As System.String
    Private m_Category_Name_TX As System.String

    Public Property Category_Name_TX() As System.String
        Get
            Return Me.m_Category_Name_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Category_Name_TX) Then
                Me.m_Category_Name_TX = Value
                Me.NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Category_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Category_Name_TX = Value
                Me.NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Category_Name_TX) AndAlso Not Value.Equals(Me.m_Category_Name_TX) Then
                Me.m_Category_Name_TX = Value
                Me.NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property

#End Region

#Region " Dept_Name_TX "
    Private m_OrgDept_Name_TX As System.String
    Private m_OldDept_Name_TX As System.String
    Private m_Dept_Name_TX As System.String

    Public Property Dept_Name_TX() As System.String
        Get
            Return Me.m_Dept_Name_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Dept_Name_TX) Then
                Me.m_Dept_Name_TX = Value
                Me.NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Dept_Name_TX = Value
                Me.NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Dept_Name_TX) AndAlso Not Value.Equals(Me.m_Dept_Name_TX) Then
                Me.m_Dept_Name_TX = Value
                Me.NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

#End Region

#Region " Category_ID "
    Private m_OrgCategory_ID As System.Nullable(Of System.Decimal)
    Private m_OldCategory_ID As System.Nullable(Of System.Decimal)
    Private m_Category_ID As System.Nullable(Of System.Decimal)

    Public Property Category_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Category_ID and Category_Name_TX are independent fields. Setting one never updates
            ' or checks the other, and the same holds for the Dept and sub-category pairs.
            If Value.HasValue And Not Me.m_Category_ID.HasValue Then
                Me.m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Me.m_Category_ID.HasValue And Not Value.HasValue Then
                Me.m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso Me.m_Category_ID.HasValue AndAlso Not Value.Equals(Me.m_Category_ID) Then
                Me.m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

#End Region

#Region " Dept_ID "
    Private m_OrgDept_ID As System.Nullable(Of System.Decimal)
    Private m_OldDept_ID As System.Nullable(Of System.Decimal)
    Private m_Dept_ID As System.Nullable(Of System.Decimal)

    Public Property Dept_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Dept_ID.HasValue Then
                Me.m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Me.m_Dept_ID.HasValue And Not Value.HasValue Then
                Me.m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso Me.m_Dept_ID.HasValue AndAlso Not Value.Equals(Me.m_Dept_ID) Then
                Me.m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

#End Region

#Region " SubCategory_Name_Tx "
    Private m_OrgSubCategory_Name_Tx As System.String
    Private m_OldSubCategory_Name_Tx As System.String
    Private m_SubCategory_Name_Tx As System.String

    Public Property SubCategory_Name_Tx() As System.String
        Get
            Return Me.m_SubCategory_Name_Tx
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_SubCategory_Name_Tx) Then
                Me.m_SubCategory_Name_Tx = Value
                Me.NotifyPropertyChanged("SubCategory_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Me.m_SubCategory_Name_Tx) And String.IsNullOrEmpty(Value) Then
                Me.m_SubCategory_Name_Tx = Value
                Me.NotifyPropertyChanged("SubCategory_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_SubCategory_Name_Tx) AndAlso Not Value.Equals(Me.m_SubCategory_Name_Tx) Then
                Me.m_SubCategory_Name_Tx = Value
                Me.NotifyPropertyChanged("SubCategory_Name_Tx")
            End If
        End Set
    End Property

#End Region

#Region " Sub_Category_ID "
    Private m_OrgSub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of System.Decimal)

    Public Property Sub_Category_ID() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Sub_Category_ID.HasValue Then
                Me.m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Me.m_Sub_Category_ID.HasValue And Not Value.HasValue Then
                Me.m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue AndAlso Me.m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(Me.m_Sub_Category_ID) Then
                Me.m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

#End Region

#Region " Sell_Price_Nr "
    Private m_OrgSell_Price_Nr As System.Nullable(Of System.Decimal)
    Private m_OldSell_Price_Nr As System.Nullable(Of System.Decimal)
    Private m_Sell_Price_Nr As System.Nullable(Of System.Decimal)

    Public Property Sell_Price_Nr() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Sell_Price_Nr.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Sell_Price_Nr.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Prices take any Decimal, so zero and negative prices are stored like any other
            ' value. Sell_Price_Nr, Special_Price_NR and Cost_NR are never compared with each
            ' other here.
            If Value.HasValue And Not Me.m_Sell_Price_Nr.HasValue Then
                Me.m_Sell_Price_Nr = Value
                Me.NotifyPropertyChanged("Sell_Price_Nr")
            ElseIf Me.m_Sell_Price_Nr.HasValue And Not Value.HasValue Then
                Me.m_Sell_Price_Nr = Value
                Me.NotifyPropertyChanged("Sell_Price_Nr")
            ElseIf Value.HasValue AndAlso Me.m_Sell_Price_Nr.HasValue AndAlso Not Value.Equals(Me.m_Sell_Price_Nr) Then
                Me.m_Sell_Price_Nr = Value
                Me.NotifyPropertyChanged("Sell_Price_Nr")
            End If
        End Set
    End Property

#End Region

#Region " Exp_DT "
    Private m_OrgExp_DT As System.Nullable(Of System.DateTime)
    Private m_OldExp_DT As System.Nullable(Of System.DateTime)
    Private m_Exp_DT As System.Nullable(Of System.DateTime)

    ''' <summary>
    ''' No ordering between Exp_DT, Discount_DT and Last_Sellable_DT is enforced. Each setter checks
    ''' only its own field against the incoming value.
    ''' </summary>
    Public Property Exp_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not Me.m_Exp_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(Me.m_Exp_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            If Value.HasValue And Not Me.m_Exp_DT.HasValue Then
                Me.m_Exp_DT = Value
                Me.NotifyPropertyChanged("Exp_DT")
            ElseIf Me.m_Exp_DT.HasValue And Not Value.HasValue Then
                Me.m_Exp_DT = Value
                Me.NotifyPropertyChanged("Exp_DT")
            ElseIf Value.HasValue AndAlso Me.m_Exp_DT.HasValue AndAlso Not Value.Equals(Me.m_Exp_DT) Then
                Me.m_Exp_DT = Value
                Me.NotifyPropertyChanged("Exp_DT")
            End If
        End Set
    End Property

#End Region

#Region " Discount_DT "
    Private m_OrgDiscount_DT As System.Nullable(Of System.DateTime)
    Private m_OldDiscount_DT As System.Nullable(Of System.DateTime)
    Private m_Discount_DT As System.Nullable(Of System.DateTime)

    Public Property Discount_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not Me.m_Discount_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(Me.m_Discount_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            If Value.HasValue And Not Me.m_Discount_DT.HasValue Then
                Me.m_Discount_DT = Value
                Me.NotifyPropertyChanged("Discount_DT")
            ElseIf Me.m_Discount_DT.HasValue And Not Value.HasValue Then
                Me.m_Discount_DT = Value
                Me.NotifyPropertyChanged("Discount_DT")
            ElseIf Value.HasValue AndAlso Me.m_Discount_DT.HasValue AndAlso Not Value.Equals(Me.m_Discount_DT) Then
                Me.m_Discount_DT = Value
                Me.NotifyPropertyChanged("Discount_DT")
            End If
        End Set
    End Property

#End Region

#Region " Last_Sellable_DT "
    Private m_OrgLast_Sellable_DT As System.Nullable(Of System.DateTime)
    Private m_OldLast_Sellable_DT As System.Nullable(Of System.DateTime)
    Private m_Last_Sellable_DT As System.Nullable(Of System.DateTime)

    Public Property Last_Sellable_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not Me.m_Last_Sellable_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(Me.m_Last_Sellable_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            If Value.HasValue And Not Me.m_Last_Sellable_DT.HasValue Then
                Me.m_Last_Sellable_DT = Value
                Me.NotifyPropertyChanged("Last_Sellable_DT")
            ElseIf Me.m_Last_Sellable_DT.HasValue And Not Value.HasValue Then
                Me.m_Last_Sellable_DT = Value
                Me.NotifyPropertyChanged("Last_Sellable_DT")
            ElseIf Value.HasValue AndAlso Me.m_Last_Sellable_DT.HasValue AndAlso Not Value.Equals(Me.m_Last_Sellable_DT) Then
                Me.m_Last_Sellable_DT = Value
                Me.NotifyPropertyChanged("Last_Sellable_DT")
            End If
        End Set
    End Property

#End Region

#Region " Source_Warehouse "
    Private m_OrgSource_Warehouse As System.String
    Private m_OldSource_Warehouse As System.String
    Private m_Source_Warehouse As System.String

    Public Property Source_Warehouse() As System.String
        Get
            Return Me.m_Source_Warehouse
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Source_Warehouse) Then
                Me.m_Source_Warehouse = Value
                Me.NotifyPropertyChanged("Source_Warehouse")
            ElseIf Not String.IsNullOrEmpty(Me.m_Source_Warehouse) And String.IsNullOrEmpty(Value) Then
                Me.m_Source_Warehouse = Value
                Me.NotifyPropertyChanged("Source_Warehouse")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Source_Warehouse) AndAlso Not Value.Equals(Me.m_Source_Warehouse) Then
                Me.m_Source_Warehouse = Value
                Me.NotifyPropertyChanged("Source_Warehouse")
            End If
        End Set
    End Property

#End Region

#Region " Cost_NR "
    Private m_OrgCost_NR As System.Nullable(Of System.Decimal)
    Private m_OldCost_NR As System.Nullable(Of System.Decimal)
    Private m_Cost_NR As System.Nullable(Of System.Decimal)

    Public Property Cost_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Cost_NR.HasValue Then
                Me.m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            ElseIf Me.m_Cost_NR.HasValue And Not Value.HasValue Then
                Me.m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue AndAlso Me.m_Cost_NR.HasValue AndAlso Not Value.Equals(Me.m_Cost_NR) Then
                Me.m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

#End Region

#Region " order_qty_nr "
    Private m_Orgorder_qty_nr As System.Nullable(Of System.Decimal)
    Private m_Oldorder_qty_nr As System.Nullable(Of System.Decimal)
    Private m_order_qty_nr As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Units per case, used as the divisor by OrderUnbound, PickedCasesUnbound,
    ''' Order_Multiple_Cases and Qty_Available_Cases.
    ''' </summary>
    Public Property order_qty_nr() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_order_qty_nr.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_order_qty_nr.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Setting 0 is accepted and stored like any other changed value. Nothing in this
            ' setter keeps the field positive or non-empty.
            If Value.HasValue And Not Me.m_order_qty_nr.HasValue Then
                Me.m_order_qty_nr = Value
                Me.NotifyPropertyChanged("order_qty_nr")
            ElseIf Me.m_order_qty_nr.HasValue And Not Value.HasValue Then
                Me.m_order_qty_nr = Value
                Me.NotifyPropertyChanged("order_qty_nr")
            ElseIf Value.HasValue AndAlso Me.m_order_qty_nr.HasValue AndAlso Not Value.Equals(Me.m_order_qty_nr) Then
                Me.m_order_qty_nr = Value
                Me.NotifyPropertyChanged("order_qty_nr")
            End If
        End Set
    End Property

#End Region

#Region " Special_Price_NR "
    Private m_OrgSpecial_Price_NR As System.Nullable(Of System.Decimal)
    Private m_OldSpecial_Price_NR As System.Nullable(Of System.Decimal)
    Private m_Special_Price_NR As System.Nullable(Of System.Decimal)

    Public Property Special_Price_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Special_Price_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Special_Price_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Special_Price_NR.HasValue Then
                Me.m_Special_Price_NR = Value
                Me.NotifyPropertyChanged("Special_Price_NR")
            ElseIf Me.m_Special_Price_NR.HasValue And Not Value.HasValue Then
                Me.m_Special_Price_NR = Value
                Me.NotifyPropertyChanged("Special_Price_NR")
            ElseIf Value.HasValue AndAlso Me.m_Special_Price_NR.HasValue AndAlso Not Value.Equals(Me.m_Special_Price_NR) Then
                Me.m_Special_Price_NR = Value
                Me.NotifyPropertyChanged("Special_Price_NR")
            End If
        End Set
    End Property

#End Region

#Region " Ordered_NR "
    Private m_OrgOrdered_NR As System.Nullable(Of System.Decimal)
    Private m_OldOrdered_NR As System.Nullable(Of System.Decimal)
    Private m_Ordered_NR As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Held in units. OrderUnbound is its view in cases and writes back here.
    ''' </summary>
    Public Property Ordered_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Ordered_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Ordered_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Example: Ordered_NR is Nothing and 24 arrives. 24 is stored and notified. Setting
            ' 24.00 afterwards is numerically equal, so the stored 24 stays.
            If Value.HasValue And Not Me.m_Ordered_NR.HasValue Then
                Me.m_Ordered_NR = Value
                Me.NotifyPropertyChanged("Ordered_NR")
            ElseIf Me.m_Ordered_NR.HasValue And Not Value.HasValue Then
                Me.m_Ordered_NR = Value
                Me.NotifyPropertyChanged("Ordered_NR")
            ElseIf Value.HasValue AndAlso Me.m_Ordered_NR.HasValue AndAlso Not Value.Equals(Me.m_Ordered_NR) Then
                Me.m_Ordered_NR = Value
                Me.NotifyPropertyChanged("Ordered_NR")
            End If
        End Set
    End Property

#End Region

#Region " Last_Received_DT "
    Private m_OrgLast_Received_DT As System.Nullable(Of System.DateTime)
    Private m_OldLast_Received_DT As System.Nullable(Of System.DateTime)
    Private m_Last_Received_DT As System.Nullable(Of System.DateTime)

    Public Property Last_Received_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not Me.m_Last_Received_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(Me.m_Last_Received_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            If Value.HasValue And Not Me.m_Last_Received_DT.HasValue Then
                Me.m_Last_Received_DT = Value
                Me.NotifyPropertyChanged("Last_Received_DT")
            ElseIf Me.m_Last_Received_DT.HasValue And Not Value.HasValue Then
                Me.m_Last_Received_DT = Value
                Me.NotifyPropertyChanged("Last_Received_DT")
            ElseIf Value.HasValue AndAlso Me.m_Last_Received_DT.HasValue AndAlso Not Value.Equals(Me.m_Last_Received_DT) Then
                Me.m_Last_Received_DT = Value
                Me.NotifyPropertyChanged("Last_Received_DT")
            End If
        End Set
    End Property

#End Region

#Region " Current_Min_Order_Qty_NR "
    Private m_OrgCurrent_Min_Order_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OldCurrent_Min_Order_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_Current_Min_Order_Qty_NR As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Not compared with Ordered_NR, Qty_NR or Order_Multiple_NR. The setter stores any changed
    ''' value whether or not it fits those fields.
    ''' </summary>
    Public Property Current_Min_Order_Qty_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Current_Min_Order_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Current_Min_Order_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            If Value.HasValue And Not Me.m_Current_Min_Order_Qty_NR.HasValue Then
                Me.m_Current_Min_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            ElseIf Me.m_Current_Min_Order_Qty_NR.HasValue And Not Value.HasValue Then
                Me.m_Current_Min_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            ElseIf Value.HasValue AndAlso Me.m_Current_Min_Order_Qty_NR.HasValue AndAlso Not Value.Equals(Me.m_Current_Min_Order_Qty_NR) Then
                Me.m_Current_Min_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            End If
        End Set
    End Property

#End Region

#Region " Order_Multiple_NR "
    Private m_OrgOrder_Multiple_NR As System.Nullable(Of System.Decimal)
    Private m_OldOrder_Multiple_NR As System.Nullable(Of System.Decimal)
    Private m_Order_Multiple_NR As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' Divided by order_qty_nr for Order_Multiple_Cases and by Skid_NR for
    ''' Order_Multiple_Per_Skid_Qty.
    ''' </summary>
    Public Property Order_Multiple_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Order_Multiple_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Order_Multiple_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Example: Order_Multiple_NR is 6 and 0 arrives. 0 differs from 6, so it is stored and
            ' notified through the third branch.
            If Value.HasValue And Not Me.m_Order_Multiple_NR.HasValue Then
                Me.m_Order_Multiple_NR = Value
                Me.NotifyPropertyChanged("Order_Multiple_NR")
            ElseIf Me.m_Order_Multiple_NR.HasValue And Not Value.HasValue Then
                Me.m_Order_Multiple_NR = Value
                Me.NotifyPropertyChanged("Order_Multiple_NR")
            ElseIf Value.HasValue AndAlso Me.m_Order_Multiple_NR.HasValue AndAlso Not Value.Equals(Me.m_Order_Multiple_NR) Then
                Me.m_Order_Multiple_NR = Value
                Me.NotifyPropertyChanged("Order_Multiple_NR")
            End If
        End Set
    End Property

#End Region

#Region " Skid_NR "
    Private m_OrgSkid_NR As System.Nullable(Of System.Decimal)
    Private m_OldSkid_NR As System.Nullable(Of System.Decimal)
    Private m_Skid_NR As System.Nullable(Of System.Decimal)

    ''' <summary>
    ''' A null value makes Order_Multiple_Per_Skid_Qty null, and 0 is treated as 1 there.
    ''' </summary>
    Public Property Skid_NR() As System.Nullable(Of System.Decimal)
        Get
            If Not Me.m_Skid_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(Me.m_Skid_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' 0 over Nothing is a change, so 0 is stored as 0. This setter does not turn it into 1
            ' or any other value.
            If Value.HasValue And Not Me.m_Skid_NR.HasValue Then
                Me.m_Skid_NR = Value
                Me.NotifyPropertyChanged("Skid_NR")
            ElseIf Me.m_Skid_NR.HasValue And Not Value.HasValue Then
                Me.m_Skid_NR = Value
                Me.NotifyPropertyChanged("Skid_NR")
            ElseIf Value.HasValue AndAlso Me.m_Skid_NR.HasValue AndAlso Not Value.Equals(Me.m_Skid_NR) Then
                Me.m_Skid_NR = Value
                Me.NotifyPropertyChanged("Skid_NR")
            End If
        End Set
    End Property

#End Region

#Region " InvoiceNo_TX "
    Private m_OrgInvoiceNo_TX As System.String
    Private m_OldInvoiceNo_TX As System.String
    Private m_InvoiceNo_TX As System.String

    ''' <summary>
    ''' InvoiceNo_TX and Invoice_ID are set independently. Neither setter reads or updates the
    ''' other, so the two can disagree.
    ''' </summary>
    Public Property InvoiceNo_TX() As System.String
        Get
            Return Me.m_InvoiceNo_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_InvoiceNo_TX) Then
                Me.m_InvoiceNo_TX = Value
                Me.NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_InvoiceNo_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_InvoiceNo_TX = Value
                Me.NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_InvoiceNo_TX) AndAlso Not Value.Equals(Me.m_InvoiceNo_TX) Then
                Me.m_InvoiceNo_TX = Value
                Me.NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property

#End Region

#Region " OriginalProperties "

    ''' <summary>
    ''' Values as of the last AcceptChanges. For an object built with the field constructor they
    ''' stay Nothing until AcceptChanges runs. BeginEdit and CancelEdit do not touch them.
    ''' </summary>
    Public ReadOnly Property OriginalInvoice_Dtl_ID() As System.Nullable(Of System.Decimal)
        Get
            ' Returns the Org field directly instead of rebuilding a Nullable the way the live
            ' getters do. Both forms read the same, and an unset value comes back as an empty
            ' Nullable.
            Return Me.m_OrgInvoice_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgInvoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As System.Nullable(Of System.Decimal)
        Get
            ' Example: load Qty_NR as 5 with accept, then set it to 8. Qty_NR reads 8 while
            ' OriginalQty_NR reads 5, until the next AcceptChanges copies 8 across.
            Return Me.m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As System.String
        Get
            ' Returns "" or Nothing exactly as the live field held it at AcceptChanges, because
            ' the string reference is copied without change.
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As System.String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As System.String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As System.String
        Get
            Return Me.m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As System.String
        Get
            Return Me.m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As System.String
        Get
            Return Me.m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalColor_Name_TX() As System.String
        Get
            Return Me.m_OrgColor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItemNum() As System.String
        Get
            Return Me.m_OrgItemNum
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As System.String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSourceLocation() As System.String
        Get
            Return Me.m_OrgSourceLocation
        End Get
    End Property

    Public ReadOnly Property OriginalSource_Warehouse_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgSource_Warehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSource_Location_Order_NR() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgSource_Location_Order_NR
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Available_Nr() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgQty_Available_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_Name_TX() As System.String
        Get
            Return Me.m_OrgCategory_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Name_TX() As System.String
        Get
            Return Me.m_OrgDept_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSubCategory_Name_Tx() As System.String
        Get
            Return Me.m_OrgSubCategory_Name_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSell_Price_Nr() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgSell_Price_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalExp_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OrgExp_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDiscount_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OrgDiscount_DT
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Sellable_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OrgLast_Sellable_DT
        End Get
    End Property

    Public ReadOnly Property OriginalSource_Warehouse() As System.String
        Get
            Return Me.m_OrgSource_Warehouse
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property Originalorder_qty_nr() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_Orgorder_qty_nr
        End Get
    End Property

    Public ReadOnly Property OriginalSpecial_Price_NR() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgSpecial_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalOrdered_NR() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgOrdered_NR
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Received_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OrgLast_Received_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Min_Order_Qty_NR() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgCurrent_Min_Order_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_Multiple_NR() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgOrder_Multiple_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSkid_NR() As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_OrgSkid_NR
        End Get
    End Property

    Public ReadOnly Property OriginalInvoiceNo_TX() As System.String
        Get
            ' These Original properties are read-only, with no setters. Their values change only
            ' when AcceptChanges runs, including the AcceptChanges that LoadDataFromDto triggers
            ' with Accept True.
            Return Me.m_OrgInvoiceNo_TX
        End Get
    End Property

#End Region

#End Region

#Region " PkId "
    ''' <summary>
    ''' Keyed on Invoice_Dtl_ID, so it is Nothing until that is set. A clone shares its source's
    ''' key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' The Nullable is boxed to Object. An empty Invoice_Dtl_ID boxes to Nothing, and a
            ' stored key boxes to a plain Decimal, so callers comparing PkId never see a Nullable
            ' wrapper.
            Return Invoice_Dtl_ID
        End Get
    End Property
#End Region

#Region " LoadDataFromDto "
    ''' <summary>
    ''' Loads and accepts, so the loaded values become the Original values. A Nothing dto fails on
    ''' the first member read.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InvoicePickSheetReport)
        ' Passes True, so this overload always accepts after loading. The loaded values become the
        ' Original values and the base class's AcceptChanges runs.
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fields are assigned through the property setters, so only changed values are stored and
    ''' notified. A dto holding "" for a field that is Nothing leaves it Nothing, and an equal
    ''' decimal keeps the current scale. The IsInserted and HasChanges flags on the dto are not
    ''' read.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InvoicePickSheetReport, ByVal Accept As Boolean)
        ' Called before m_Dto and any property are written, so every setter call below, and every
        ' NotifyPropertyChanged it raises, happens inside the load bracket.
        Me.StartDataLoad()
        ' Kept until the next GetDto replaces it with a newly built DTO, or until another load
        ' stores a different dto.
        Me.m_Dto = dto
        ' Taken from the dto so that GetDto hands the same Guid back out.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted comes from the dto before any field is set, inside the data load.
        Me.IsDeleted = dto.IsDeleted
        ' Example: the object holds key 1001 and the dto carries 1001. The setter finds them
        ' equal, stores nothing and raises nothing.
        Me.Invoice_Dtl_ID = dto.Invoice_Dtl_ID
        Me.Invoice_ID = dto.Invoice_ID
        Me.Item_ID = dto.Item_ID
        ' A dto Qty_NR of Nothing over a stored 5 does clear the field, because the setter's
        ' second branch matches.
        Me.Qty_NR = dto.Qty_NR
        Me.Location_ID = dto.Location_ID
        Me.Creat_DT = dto.Creat_DT
        ' A dto Creat_BY of "" over a stored non-empty value does store "", through the setter's
        ' second branch. "" over Nothing leaves Nothing.
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Mfg_ID = dto.Mfg_ID
        Me.Color_ID = dto.Color_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Color_Name_TX = dto.Color_Name_TX
        Me.ItemNum = dto.ItemNum
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Name_TX = dto.Name_TX
        Me.SourceLocation = dto.SourceLocation
        Me.Source_Warehouse_ID = dto.Source_Warehouse_ID
        Me.Source_Location_Order_NR = dto.Source_Location_Order_NR
        Me.Qty_Available_Nr = dto.Qty_Available_Nr
        Me.Category_Name_TX = dto.Category_Name_TX
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Category_ID = dto.Category_ID
        Me.Dept_ID = dto.Dept_ID
        Me.SubCategory_Name_Tx = dto.SubCategory_Name_Tx
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Sell_Price_Nr = dto.Sell_Price_Nr
        Me.Exp_DT = dto.Exp_DT
        Me.Discount_DT = dto.Discount_DT
        Me.Last_Sellable_DT = dto.Last_Sellable_DT
        Me.Source_Warehouse = dto.Source_Warehouse
        Me.Cost_NR = dto.Cost_NR
        Me.order_qty_nr = dto.order_qty_nr
        Me.Special_Price_NR = dto.Special_Price_NR
        Me.Ordered_NR = dto.Ordered_NR
        Me.Last_Received_DT = dto.Last_Received_DT
        Me.Current_Min_Order_Qty_NR = dto.Current_Min_Order_Qty_NR
        Me.Order_Multiple_NR = dto.Order_Multiple_NR
        Me.Skid_NR = dto.Skid_NR
        ' Last field set from the dto. Any field left out of this list would keep its previous
        ' value after a load, and would then be accepted into its Original value.
        Me.InvoiceNo_TX = dto.InvoiceNo_TX
        ' Every field is set between StartDataLoad and EndDataLoad. A new field belongs inside
        ' this bracket.
        Me.EndDataLoad()
        ' Runs after EndDataLoad, so the Original values match what was just loaded. With Accept
        ' False, the Original values keep their previous snapshot.
        If Accept Then
            ' Example: OriginalQty_NR is 10, and a dto carrying 12 is loaded with Accept False.
            ' Afterwards Qty_NR reads 12 and OriginalQty_NR still reads 10.
            Me.AcceptChanges()
        End If

        ' Runs on both paths: after AcceptChanges when Accept is True, and straight after
        ' EndDataLoad otherwise.
        Me.LoadDataInChildDtos()

    End Sub

#End Region

#Region " GetDto "
    ''' <summary>
    ''' Every value is read through the public getters. Empty Nullables go out as Nothing, and
    ''' strings go out exactly as stored, "" included.
    ''' </summary>
    Public Function GetDto() As dtoV_InvoicePickSheetReport
        ' Builds a new DTO on every call and replaces m_Dto. A DTO returned earlier is not changed
        ' by later calls.
        Me.m_Dto = New dtoV_InvoicePickSheetReport

        ' The Guid read at load goes back out unchanged, so a loaded object and the DTO it returns
        ' share one DtoGUID.
        Me.m_Dto.DtoGUID = Me.DtoGUID
        ' Copied as is, independently of the IsInserted and HasChanges choice that follows.
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence, so an inserted object never also reports HasChanges.
        ' Neither flag is set False here; the new DTO keeps whatever those flags start with.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' Reached only when IsInserted is False. If HasChanges is also False, neither flag is
            ' written on the new DTO.
            Me.m_Dto.HasChanges = True
        End If
        ' Fields are copied in the same order LoadDataFromDto reads them. Feeding this DTO
        ' straight back into LoadDataFromDto on the same object finds every field equal, so no
        ' field setter stores or notifies, and only the flag, accept and child steps act.
        Me.m_Dto.Invoice_Dtl_ID = Me.Invoice_Dtl_ID
        Me.m_Dto.Invoice_ID = Me.Invoice_ID
        Me.m_Dto.Item_ID = Me.Item_ID
        Me.m_Dto.Qty_NR = Me.Qty_NR
        Me.m_Dto.Location_ID = Me.Location_ID
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Style_TX = Me.Style_TX
        Me.m_Dto.Size_TX = Me.Size_TX
        Me.m_Dto.Mfg_ID = Me.Mfg_ID
        Me.m_Dto.Color_ID = Me.Color_ID
        Me.m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        Me.m_Dto.Color_Name_TX = Me.Color_Name_TX
        Me.m_Dto.ItemNum = Me.ItemNum
        Me.m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.SourceLocation = Me.SourceLocation
        Me.m_Dto.Source_Warehouse_ID = Me.Source_Warehouse_ID
        Me.m_Dto.Source_Location_Order_NR = Me.Source_Location_Order_NR
        Me.m_Dto.Qty_Available_Nr = Me.Qty_Available_Nr
        Me.m_Dto.Category_Name_TX = Me.Category_Name_TX
        Me.m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        Me.m_Dto.Category_ID = Me.Category_ID
        Me.m_Dto.Dept_ID = Me.Dept_ID
        Me.m_Dto.SubCategory_Name_Tx = Me.SubCategory_Name_Tx
        Me.m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        Me.m_Dto.Sell_Price_Nr = Me.Sell_Price_Nr
        Me.m_Dto.Exp_DT = Me.Exp_DT
        Me.m_Dto.Discount_DT = Me.Discount_DT
        Me.m_Dto.Last_Sellable_DT = Me.Last_Sellable_DT
        Me.m_Dto.Source_Warehouse = Me.Source_Warehouse
        Me.m_Dto.Cost_NR = Me.Cost_NR
        Me.m_Dto.order_qty_nr = Me.order_qty_nr
        Me.m_Dto.Special_Price_NR = Me.Special_Price_NR
        Me.m_Dto.Ordered_NR = Me.Ordered_NR
        Me.m_Dto.Last_Received_DT = Me.Last_Received_DT
        Me.m_Dto.Current_Min_Order_Qty_NR = Me.Current_Min_Order_Qty_NR
        Me.m_Dto.Order_Multiple_NR = Me.Order_Multiple_NR
        Me.m_Dto.Skid_NR = Me.Skid_NR
        ' Last field copied. The DTO carries only live values; no Original or Old value is written
        ' to it.
        Me.m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX

        ' Child DTOs are gathered after this object's fields are copied.
        Me.GetChildDtos()

        ' The returned DTO is the same object now held in m_Dto.
        Return Me.m_Dto

    End Function
#End Region

#Region " GetClone "
    ''' <summary>
    ''' Calls neither LoadDataFromDto nor GetDto, so no child DTO step runs for the copy. Each
    ''' assignment goes through a setter and can raise NotifyPropertyChanged on the new object
    ''' before the caller receives it.
    ''' </summary>
    Public Function GetClone() As V_InvoicePickSheetReport
        ' Copies through the property setters onto a new object made by the parameterless
        ' constructor. The copy gets a new DtoGUID but the same Invoice_Dtl_ID, so it shares PkId
        ' with its source. IsDeleted, ParentList, IsSoldOut and the Original and Old snapshots are
        ' not copied, and no AcceptChanges runs. A source string of "" arrives as Nothing, because
        ' the setter ignores "" over Nothing.
        Return New V_InvoicePickSheetReport With {
            .DtoGUID = System.Guid.NewGuid(),
            .Invoice_Dtl_ID = Invoice_Dtl_ID,
            .Invoice_ID = Invoice_ID,
            .Item_ID = Item_ID,
            .Qty_NR = Qty_NR,
            .Location_ID = Location_ID,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN,
            .Style_TX = Style_TX,
            .Size_TX = Size_TX,
            .Mfg_ID = Mfg_ID,
            .Color_ID = Color_ID,
            .Vendor_Name_TX = Vendor_Name_TX,
            .Color_Name_TX = Color_Name_TX,
            .ItemNum = ItemNum,
            .Ref_Unit_CD = Ref_Unit_CD,
            .Name_TX = Name_TX,
            .SourceLocation = SourceLocation,
            .Source_Warehouse_ID = Source_Warehouse_ID,
            .Source_Location_Order_NR = Source_Location_Order_NR,
            .Qty_Available_Nr = Qty_Available_Nr,
            .Category_Name_TX = Category_Name_TX,
            .Dept_Name_TX = Dept_Name_TX,
            .Category_ID = Category_ID,
            .Dept_ID = Dept_ID,
            .SubCategory_Name_Tx = SubCategory_Name_Tx,
            .Sub_Category_ID = Sub_Category_ID,
            .Sell_Price_Nr = Sell_Price_Nr,
            .Exp_DT = Exp_DT,
            .Discount_DT = Discount_DT,
            .Last_Sellable_DT = Last_Sellable_DT,
            .Source_Warehouse = Source_Warehouse,
            .Cost_NR = Cost_NR,
            .order_qty_nr = order_qty_nr,
            .Special_Price_NR = Special_Price_NR,
            .Ordered_NR = Ordered_NR,
            .Last_Received_DT = Last_Received_DT,
            .Current_Min_Order_Qty_NR = Current_Min_Order_Qty_NR,
            .Order_Multiple_NR = Order_Multiple_NR,
            .Skid_NR = Skid_NR,
            .InvoiceNo_TX = InvoiceNo_TX
        }
    End Function

#End Region

End Class
