''' <summary>
''' Holds one line of a purchase order as an editable business object, keeping three copies of each
''' stored column: the current value, an edit snapshot and an accepted original. Data comes in two
''' ways: the long constructor fills fields directly with no notifications, and LoadDataFromDto goes
''' through the notifying setters and by default then marks the loaded state as original. GetDto and
''' GetClone copy the line back out. BeginEdit and CancelEdit save and restore the current fields,
''' and AcceptChanges copies them into the original set. Validate keeps cost, quantity and case
''' figures in step, read-only properties derive extended costs and outstanding quantities from
''' them, and an owning PurchaseOrderDtlCollection supplies the next sort order and loses a new line
''' whose edit is cancelled.
''' </summary>
Public Class PurchaseOrderDtl
    Inherits GalriVik.BaseBizDataObject

    ' ==========================================================================
    '   Class:  PurchaseOrderDtl
    '   Base table:  PointOfSale.PurchaseOrder_Dtl
    ' ==========================================================================

    Public Overrides Sub LoadDefaults()
        ' The base defaults run first, so the three assignments below are applied on top of
        ' whatever the base sets and win over it for these columns.
        MyBase.LoadDefaults()
        Activ_YN = "Y"
        ' A new line orders a single unit, so until the quantity is changed ExtCost equals Cost_NR
        ' rounded to cents.
        Qty_NR = 1
        ' Places the new line after every existing one: if the owning list reports a highest sort
        ' order of 4, this line gets 5. ParentList must already be assigned when defaults are
        ' loaded, because it is read here with no check for Nothing.
        Sort_Order_NR = ParentList.MaxSortOrder + 1
    End Sub

    ''' <summary>
    ''' Takes one property name per call and keeps three related figures in step. Case cost and
    ''' units per case give unit cost, cases and units per case give total quantity, and total
    ''' quantity and units per case give the case count. Each block runs only for the names it
    ''' lists, so validating Cost_NR itself recomputes nothing here.
    ''' </summary>
    Protected Overrides Sub Validate(prop As String)
        MyBase.Validate(prop)
        ' The required-field list is filled lazily on the first Validate call. The flag keeps
        ' Warehouse_ID from being added again on every later call, which would otherwise fill the
        ' list with duplicates.
        If Not m_RequiredFieldsInitiallized Then
            m_RequiredFields.Add("Warehouse_ID")
            m_RequiredFieldsInitiallized = True
        End If
        ' Unit cost is case cost spread over units per case: a case costing 24.00 that holds 12
        ' units gives Cost_NR 2.00. Nothing is assigned when either figure is missing or zero, so
        ' no division by zero can occur and the existing Cost_NR is kept.
        If prop = "Case_Cost_NR" OrElse prop = "Case_Qty_NR" Then
            If (Case_Qty_NR IsNot Nothing AndAlso Case_Qty_NR <> 0) AndAlso (Case_Cost_NR IsNot Nothing AndAlso Case_Cost_NR <> 0) Then
                Cost_NR = Case_Cost_NR / Case_Qty_NR
            End If
        End If
        ' Total quantity is cases times units per case: 3 cases of 12 give Qty_NR 36. A change to
        ' Case_Qty_NR passes both this block and the one above, so one call can update both
        ' Cost_NR and Qty_NR. If either factor is missing, Qty_NR keeps its value.
        If prop = "Case_NR" OrElse prop = "Case_Qty_NR" Then
            If Case_Qty_NR IsNot Nothing Then
                If Case_NR IsNot Nothing Then
                    Qty_NR = Case_NR * Case_Qty_NR
                End If
            End If
        End If
        ' Works backwards from an edited total. 30 units at 12 per case give Case_NR 2.5, so
        ' fractional case counts are produced rather than rounded.
        If prop = "Qty_NR" Then
            If Case_Qty_NR IsNot Nothing AndAlso Qty_NR IsNot Nothing Then
                ' With zero units per case the quantity is divided by 1, so Case_NR becomes equal
                ' to Qty_NR. For example, 7 units give 7 cases. When Case_Qty_NR is Nothing,
                ' Case_NR is left alone.
                If Case_Qty_NR = 0 Then
                    Case_NR = Qty_NR / 1
                Else
                    Case_NR = Qty_NR / Case_Qty_NR
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns Case_NR as a plain Decimal, reporting both Nothing and zero as 0. ExtCaseQtyCost
    ''' reads it as Me.CaseQty, because that getter declares a local variable with the same name.
    ''' </summary>
    Public ReadOnly Property CaseQty As Decimal
        Get
            If Case_NR IsNot Nothing AndAlso (Case_NR <> 0) Then
                Return Case_NR
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Extended cost computed case-wise: cases ordered times units per case times unit cost,
    ''' rounded to two places with midpoints going away from zero. Units per case counts as 1 when
    ''' it is missing or zero. For example, 3 cases of 12 at 1.25125 give 45.045, which is reported
    ''' as 45.05. Without a Cost_NR the result is 0.
    ''' </summary>
    Public ReadOnly Property ExtCaseQtyCost As Decimal
        Get
            ' This local hides the CaseQty property inside the getter. Below, the bare name always
            ' means units per case, and Me.CaseQty means the case count.
            Dim CaseQty As Decimal = 1
            If Case_Qty_NR IsNot Nothing Then
                If Case_Qty_NR = 0 Then
                    CaseQty = 1
                Else
                    CaseQty = Case_Qty_NR
                End If
            Else
                CaseQty = 1
            End If
            If Cost_NR IsNot Nothing Then
                ' CDec turns the nullable product into a plain Decimal for Math.Round. When
                ' Case_NR is Nothing or zero, Me.CaseQty is 0 and the whole result is 0, even if a
                ' unit cost is present.
                Return Math.Round(CDec(Me.CaseQty * (CaseQty * Cost_NR)), 2, MidpointRounding.AwayFromZero)
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Extended cost from the total quantity: Qty_NR times Cost_NR, rounded to cents with midpoints
    ''' going away from zero. For example, 3 units at 0.415 give 1.245, reported as 1.25. Returns 0
    ''' when either value is missing rather than passing Nothing on.
    ''' </summary>
    Public ReadOnly Property ExtCost As Decimal
        Get
            If Qty_NR IsNot Nothing AndAlso Cost_NR IsNot Nothing Then
                Return Math.Round(CDec(Qty_NR * Cost_NR), 2, MidpointRounding.AwayFromZero)
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Quantity still outstanding after subtracting what was received and what was added to
    ''' inventory, rounded to four decimals. For example, 10 ordered, 4 received and 3 added give 3.
    ''' Returns 0 unless both Qty_NR and Received_Qty have values.
    ''' </summary>
    Public ReadOnly Property DiffQty As Decimal
        Get
            If Qty_NR IsNot Nothing AndAlso Received_Qty IsNot Nothing Then
                Dim dif = (Qty_NR - Received_Qty)
                ' Qty_Added_To_Inventory reads a non-nullable backing field, so here it always has
                ' a value (0 until assigned) and cannot make the difference Nothing.
                Return Math.Round(CDec(dif - Qty_Added_To_Inventory), 4, MidpointRounding.AwayFromZero)
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Two-line display label: the department name, a carriage return and line feed, then the
    ''' category name.
    ''' </summary>
    Public ReadOnly Property DeptAndCategory As String
        Get
            Return Dept_Name_Tx + Chr(13) + Chr(10) + Category_Name_Tx
        End Get
    End Property
    ''' <summary>
    ''' Backing store for Qty_Added_To_Inventory. It is a plain Decimal, so it starts at 0 and the
    ''' property getter always returns a value. It takes no part in the constructor, the edit
    ''' snapshot, the originals, the dto or the clone.
    ''' </summary>
    Dim m_Qty_Added_To_Inventory As Decimal
    ''' <summary>
    ''' Plain property with no change notification. DiffQty and Unreceived_Amount both subtract it
    ''' from the ordered quantity.
    ''' </summary>
    Public Property Qty_Added_To_Inventory As Decimal?
        Get
            Return m_Qty_Added_To_Inventory
        End Get
        Set(value As Decimal?)
            m_Qty_Added_To_Inventory = value
        End Set
    End Property
    ''' <summary>
    ''' Value of what is not yet in inventory: unit cost times the ordered quantity minus the
    ''' quantity added, with each missing value taken as 0. Unlike the other derived amounts it is
    ''' not rounded. For example, 2.5 times (10 minus 4) gives exactly 15.0, and a quantity added
    ''' above the order makes the result negative.
    ''' </summary>
    ReadOnly Property Unreceived_Amount As Decimal?
        Get
            Return Cost_NR.GetValueOrDefault * (Qty_NR.GetValueOrDefault - Qty_Added_To_Inventory.GetValueOrDefault)
        End Get
    End Property
    ''' <summary>
    ''' Kept only in memory. It is not filled by the constructor or from the dto, not copied to the
    ''' dto or the clone, and not restored by CancelEdit.
    ''' </summary>
    Dim _Current_Inventory_NR As Decimal?
    ''' <summary>
    ''' Unlike the column properties further down, the setter stores the value without calling
    ''' NotifyPropertyChanged.
    ''' </summary>
    Property Current_Inventory_NR As Decimal?
        Get
            Return _Current_Inventory_NR
        End Get
        Set(value As Decimal?)
            _Current_Inventory_NR = value
        End Set
    End Property
    ''' <summary>
    ''' In-memory text that travels with the line like Current_Inventory_NR. It is absent from the
    ''' dto, the clone and the edit snapshots, and its setter raises no notification.
    ''' </summary>
    Dim _Location_No_Inventory_TX As String
    Property Location_No_Inventory_TX As String
        Get
            Return _Location_No_Inventory_TX
        End Get
        Set(value As String)
            _Location_No_Inventory_TX = value
        End Set
    End Property
    ' ==========================================================================
    ' Class initialization and cleanup
    ' ==========================================================================
    '   Class instance constructor
    ' ==========================================================================
    Public Sub New()
        MyBase.New()
        ' New lines go through the base LoadNew step. The loading constructor below never calls
        ' it.
        LoadNew()
    End Sub
    ' ==========================================================================
    '   Class instance constructor when object loaded by manager
    ' ==========================================================================
    Public Sub New(ByVal nPO_Detail_ID As Decimal?, _
        ByVal nPO_ID As Decimal?, _
        ByVal nItem_ID As Decimal?, _
        ByVal nVendor_PartNo_TX As String, _
        ByVal nItem_Desc_TX As String, _
        ByVal nWarehouse_ID As Decimal?, _
        ByVal nQty_NR As Decimal?, _
        ByVal nCost_NR As Decimal?, _
        ByVal nComments_TX As String, _
        ByVal nCreat_DT As Date?, _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Date?, _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nStyle_TX As String, _
        ByVal nSize_TX As String, _
        ByVal nSize As String, _
        ByVal nUnit_Name_TX As String, _
        ByVal nMfg_ID As Decimal?, _
        ByVal nColor_ID As Decimal?, _
        ByVal nVendor_Name_TX As String, _
        ByVal nColor_Name_TX As String, _
        ByVal nItemNum As String, _
        ByVal nRef_Unit_CD As Decimal?, _
        ByVal nWarehouse_Name_TX As String, _
        ByVal nDefault_Warehouse_Location_ID As Decimal?, _
        ByVal nLocation_Name_TX As String, _
        ByVal nReceived_Qty As Decimal?, _
        ByVal nCase_Cost_NR As Decimal?, _
        ByVal nCase_Qty_NR As Decimal?, _
        ByVal nCase_NR As Decimal?, _
        ByVal nDiscontinued_YN As String, _
        ByVal nRef_Item_CD As String, _
        ByVal nCategory_Name_Tx As String, _
        ByVal nDept_Name_Tx As String, _
        ByVal nItemNo As String, _
        ByVal nSort_Order_NR As Decimal?, _
        ByVal nVendor_Unit_TX As String)

        ' The manager constructor calls only the base constructor and then writes straight into
        ' the backing fields, so no setter runs, no change notification is raised and LoadNew is
        ' skipped. The Original values stay Nothing until AcceptChanges is called.
        MyBase.New()

        '  Initialize instance data (usually from SELECT *)
        m_PO_Detail_ID = nPO_Detail_ID
        ' Columns appear in the same order in AcceptChanges, BeginEdit, CancelEdit, both dto
        ' methods and GetClone. A new column has to be added to each of these lists, or it will be
        ' lost on cancel, accept, dto round trips or cloning.
        m_PO_ID = nPO_ID
        m_Item_ID = nItem_ID
        m_Vendor_PartNo_TX = nVendor_PartNo_TX
        m_Item_Desc_TX = nItem_Desc_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Comments_TX = nComments_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Size = nSize
        m_Unit_Name_TX = nUnit_Name_TX
        m_Mfg_ID = nMfg_ID
        m_Color_ID = nColor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Default_Warehouse_Location_ID = nDefault_Warehouse_Location_ID
        m_Location_Name_TX = nLocation_Name_TX
        m_Received_Qty = nReceived_Qty
        m_Case_Cost_NR = nCase_Cost_NR
        m_Case_Qty_NR = nCase_Qty_NR
        m_Case_NR = nCase_NR
        m_Discontinued_YN = nDiscontinued_YN
        m_Ref_Item_CD = nRef_Item_CD
        m_Category_Name_Tx = nCategory_Name_Tx
        m_Dept_Name_Tx = nDept_Name_Tx
        m_ItemNo = nItemNo
        m_Sort_Order_NR = nSort_Order_NR
        ' Qty_Added_To_Inventory, Current_Inventory_NR and Location_No_Inventory_TX are not
        ' parameters, so a line built here keeps their defaults.
        m_Vendor_Unit_TX = nVendor_Unit_TX
    End Sub
    ' ==========================================================================
    '   ParentList Property
    ' ==========================================================================
    Friend m_ParentList As PurchaseOrderDtlCollection
    ''' <summary>
    ''' Owning collection of the line. The backing field is Friend, so code in the same assembly can
    ''' assign it without this property. LoadDefaults reads its MaxSortOrder, and CancelEdit removes
    ''' a new line from it.
    ''' </summary>
    Property ParentList() As PurchaseOrderDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(value As PurchaseOrderDtlCollection)
            m_ParentList = value
        End Set
    End Property
    ' ==========================================================================
    '   Accept Changes, Begin/End Edit, and Cancel support
    '=============================================================================
    Public Overrides Sub AcceptChanges()
        ' Copies every current column into the Org fields that the Original properties return.
        ' After this, each Original value matches its current value until the line is edited
        ' again.
        m_OrgPO_Detail_ID = m_PO_Detail_ID
        m_OrgPO_ID = m_PO_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgVendor_PartNo_TX = m_Vendor_PartNo_TX
        m_OrgItem_Desc_TX = m_Item_Desc_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgComments_TX = m_Comments_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgSize = m_Size
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgDefault_Warehouse_Location_ID = m_Default_Warehouse_Location_ID
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgReceived_Qty = m_Received_Qty
        m_OrgCase_Cost_NR = m_Case_Cost_NR
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgCase_NR = m_Case_NR
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgCategory_Name_Tx = m_Category_Name_Tx
        m_OrgDept_Name_Tx = m_Dept_Name_Tx
        m_OrgItemNo = m_ItemNo
        m_OrgSort_Order_NR = m_Sort_Order_NR
        m_OrgVendor_Unit_TX = m_Vendor_Unit_TX
        ' The base call comes after the copy, so the Org fields already hold the current values
        ' when the base class accepts.
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is in progress. Repeated BeginEdit calls keep
        ' the earliest snapshot, so a later CancelEdit rolls back to the state before the first
        ' BeginEdit.
        If Not m_Editing Then
            '  Create OLD instance variables
            'NOTE: All child (1:1) objects must also be added here
            m_OldPO_Detail_ID = m_PO_Detail_ID
            m_OldPO_ID = m_PO_ID
            m_OldItem_ID = m_Item_ID
            m_OldVendor_PartNo_TX = m_Vendor_PartNo_TX
            m_OldItem_Desc_TX = m_Item_Desc_TX
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldComments_TX = m_Comments_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldSize = m_Size
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldColor_ID = m_Color_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldDefault_Warehouse_Location_ID = m_Default_Warehouse_Location_ID
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldReceived_Qty = m_Received_Qty
            m_OldCase_Cost_NR = m_Case_Cost_NR
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldCase_NR = m_Case_NR
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldCategory_Name_Tx = m_Category_Name_Tx
            m_OldDept_Name_Tx = m_Dept_Name_Tx
            m_OldItemNo = m_ItemNo
            m_OldSort_Order_NR = m_Sort_Order_NR
            m_OldVendor_Unit_TX = m_Vendor_Unit_TX
        End If
        ' Set outside the If, so the flag is true after any BeginEdit call, whether or not a
        ' snapshot was taken.
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        '  Restore OLD instance variables
        'NOTE: All child (1:1) objects must also be added here
        If m_Editing Then
            ' Values go straight back into the backing fields, bypassing the setters, so no change
            ' notification fires for the restored columns. Without a prior BeginEdit nothing is
            ' restored.
            m_PO_Detail_ID = m_OldPO_Detail_ID
            m_PO_ID = m_OldPO_ID
            m_Item_ID = m_OldItem_ID
            m_Vendor_PartNo_TX = m_OldVendor_PartNo_TX
            m_Item_Desc_TX = m_OldItem_Desc_TX
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Comments_TX = m_OldComments_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Size = m_OldSize
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Color_ID = m_OldColor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Default_Warehouse_Location_ID = m_OldDefault_Warehouse_Location_ID
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Received_Qty = m_OldReceived_Qty
            m_Case_Cost_NR = m_OldCase_Cost_NR
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Case_NR = m_OldCase_NR
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Category_Name_Tx = m_OldCategory_Name_Tx
            m_Dept_Name_Tx = m_OldDept_Name_Tx
            m_ItemNo = m_OldItemNo
            m_Sort_Order_NR = m_OldSort_Order_NR
            m_Vendor_Unit_TX = m_OldVendor_Unit_TX
        End If
        ' This test does not depend on m_Editing: a line still flagged as new is dropped from its
        ' owning list on any CancelEdit, even one without BeginEdit. When there is no owning list,
        ' the removal is skipped.
        If m_NewObject And m_ParentList IsNot Nothing Then
            '  This is no longer a new object, so remove it
            m_ParentList.Remove(Me)
        End If
        ' Ends the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ' ==========================================================================
    '   Instance Variables
    '=============================================================================
    Dim m_OldPO_Detail_ID As Decimal?
    ''' <summary>
    ''' Edit snapshot fields, one per stored column. BeginEdit is the only code that writes them and
    ''' CancelEdit the only code that reads them.
    ''' </summary>
    Dim m_OldPO_ID As Decimal?
    Dim m_OldItem_ID As Decimal?
    Dim m_OldVendor_PartNo_TX As String
    Dim m_OldItem_Desc_TX As String
    Dim m_OldWarehouse_ID As Decimal?
    Dim m_OldQty_NR As Decimal?
    Dim m_OldCost_NR As Decimal?
    Dim m_OldComments_TX As String
    Dim m_OldCreat_DT As Date?
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As Date?
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldStyle_TX As String
    Dim m_OldSize_TX As String
    Dim m_OldSize As String
    Dim m_OldUnit_Name_TX As String
    Dim m_OldMfg_ID As Decimal?
    Dim m_OldColor_ID As Decimal?
    Dim m_OldVendor_Name_TX As String
    Dim m_OldColor_Name_TX As String
    Dim m_OldItemNum As String
    Dim m_OldRef_Unit_CD As Decimal?
    Dim m_OldWarehouse_Name_TX As String
    Dim m_OldDefault_Warehouse_Location_ID As Decimal?
    Dim m_OldLocation_Name_TX As String
    Dim m_OldReceived_Qty As Decimal?
    Dim m_OldCase_Cost_NR As Decimal?
    Dim m_OldCase_Qty_NR As Decimal?
    Dim m_OldCase_NR As Decimal?
    Dim m_OldDiscontinued_YN As String
    Dim m_OldRef_Item_CD As String
    Dim m_OldCategory_Name_Tx As String
    Dim m_OldDept_Name_Tx As String
    Dim m_OldItemNo As String
    Dim m_OldSort_Order_NR As Decimal?
    Dim m_OldVendor_Unit_TX As String
    ' ==========================================================================
    '  Dto linkages
    ' ==========================================================================
    Dim m_Dto As PosCommon.dtoPurchaseOrderDtl
    ' ==========================================================================
    '  DtoGUID
    ' ==========================================================================
    Dim m_DtoGUID As System.Guid
    ''' <summary>
    ''' Identifier carried to and from the dto. LoadDataFromDto copies it from the dto, GetDto
    ''' writes it back, and GetClone assigns a new one. Its setter raises no notification.
    ''' </summary>
    Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    ' ==========================================================================
    '  PO_Detail_ID
    ' ==========================================================================
    Dim m_PO_Detail_ID As Decimal?
    ''' <summary>
    ''' Record key, also returned as PkId. The setter stores and notifies only when the value goes
    ''' between Nothing and a number, or between two numbers that Decimal.Equals treats as
    ''' different.
    ''' </summary>
    Property PO_Detail_ID As Decimal?
        Get
            If m_PO_Detail_ID Is Nothing Then Return Nothing
            ' CDec unwraps the nullable, and the result is wrapped again as Decimal? on return, so
            ' callers get the stored number unchanged.
            Return CDec(m_PO_Detail_ID)
        End Get
        Set(Value As Decimal?)
            ' The non-short-circuit And evaluates both sides, which does no harm here because both
            ' sides are plain null tests.
            If Value IsNot Nothing And m_PO_Detail_ID Is Nothing Then
                m_PO_Detail_ID = Value
                NotifyPropertyChanged("PO_Detail_ID")
            ElseIf m_PO_Detail_ID IsNot Nothing And Value Is Nothing Then
                m_PO_Detail_ID = Value
                NotifyPropertyChanged("PO_Detail_ID")
            ElseIf Value IsNot Nothing AndAlso m_PO_Detail_ID IsNot Nothing AndAlso
                not Value.Equals(m_PO_Detail_ID) Then
                ' Decimal.Equals compares numeric value, so replacing 5.0 with 5.00 counts as no
                ' change: no notification fires and the stored scale stays as it was.
                m_PO_Detail_ID = Value
                NotifyPropertyChanged("PO_Detail_ID")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  PO_ID
    ' ==========================================================================
    Dim m_PO_ID As Decimal?
    ''' <summary>
    ''' Links the line to its purchase order header. Changes follow the same three-way
    ''' null-and-value test as PO_Detail_ID.
    ''' </summary>
    Property PO_ID As Decimal?
        Get
            If m_PO_ID Is Nothing Then Return Nothing
            Return CDec(m_PO_ID)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_PO_ID Is Nothing Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            ElseIf m_PO_ID IsNot Nothing And Value Is Nothing Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            ElseIf Value IsNot Nothing AndAlso m_PO_ID IsNot Nothing AndAlso
                not Value.Equals(m_PO_ID) Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Item_ID
    ' ==========================================================================
    Dim m_Item_ID As Decimal?
    ''' <summary>
    ''' Item being ordered. It is stored and notified under the same rule as the other nullable
    ''' decimals.
    ''' </summary>
    Property Item_ID As Decimal?
        Get
            If m_Item_ID Is Nothing Then Return Nothing
            Return CDec(m_Item_ID)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso
                not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Vendor_PartNo_TX
    ' ==========================================================================
    Dim m_Vendor_PartNo_TX As String
    ''' <summary>
    ''' For string columns, Nothing and "" both count as blank. Switching between them stores
    ''' nothing and raises no notification, so the field keeps whichever of the two it already held.
    ''' </summary>
    Property Vendor_PartNo_TX As String
        Get
            Return m_Vendor_PartNo_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_PartNo_TX) Then
                m_Vendor_PartNo_TX = Value
                NotifyPropertyChanged("Vendor_PartNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_PartNo_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_PartNo_TX = Value
                NotifyPropertyChanged("Vendor_PartNo_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_PartNo_TX) AndAlso
                    Not Value.Equals(m_Vendor_PartNo_TX) Then
                ' String.Equals here is ordinal and case-sensitive. Changing only letter case, for
                ' example abc to ABC, stores the new text and notifies.
                m_Vendor_PartNo_TX = Value
                NotifyPropertyChanged("Vendor_PartNo_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Item_Desc_TX
    ' ==========================================================================
    Dim m_Item_Desc_TX As String
    Property Item_Desc_TX As String
        Get
            Return m_Item_Desc_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Desc_TX) Then
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Desc_TX) AndAlso
                    Not Value.Equals(m_Item_Desc_TX) Then
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Warehouse_ID
    ' ==========================================================================
    Dim m_Warehouse_ID As Decimal?
    ''' <summary>
    ''' Validate registers this name in m_RequiredFields on its first call. It is the only column
    ''' this class adds there.
    ''' </summary>
    Property Warehouse_ID As Decimal?
        Get
            If m_Warehouse_ID Is Nothing Then Return Nothing
            Return CDec(m_Warehouse_ID)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID IsNot Nothing And Value Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value IsNot Nothing AndAlso m_Warehouse_ID IsNot Nothing AndAlso
                not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Qty_NR
    ' ==========================================================================
    Dim m_Qty_NR As Decimal?
    ''' <summary>
    ''' Total units ordered. LoadDefaults sets it to 1, and Validate both derives it from cases
    ''' times units per case and derives Case_NR from it. ExtCost, DiffQty and Unreceived_Amount all
    ''' read it.
    ''' </summary>
    Property Qty_NR As Decimal?
        Get
            If m_Qty_NR Is Nothing Then Return Nothing
            Return CDec(m_Qty_NR)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Qty_NR Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value IsNot Nothing AndAlso m_Qty_NR IsNot Nothing AndAlso
                not Value.Equals(m_Qty_NR) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Cost_NR
    ' ==========================================================================
    Dim m_Cost_NR As Decimal?
    ''' <summary>
    ''' Unit cost. When a case figure is validated and both Case_Cost_NR and Case_Qty_NR are
    ''' nonzero, Validate overwrites it with their quotient, so a hand-entered unit cost can be
    ''' replaced.
    ''' </summary>
    Property Cost_NR As Decimal?
        Get
            If m_Cost_NR Is Nothing Then Return Nothing
            Return CDec(m_Cost_NR)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso
                not Value.Equals(m_Cost_NR) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Comments_TX
    ' ==========================================================================
    Dim m_Comments_TX As String
    ''' <summary>
    ''' Free text. Only null or empty text counts as blank, so a value made only of spaces is stored
    ''' and notified like any other text.
    ''' </summary>
    Property Comments_TX As String
        Get
            Return m_Comments_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Comments_TX) Then
                m_Comments_TX = Value
                NotifyPropertyChanged("Comments_TX")
            ElseIf Not String.IsNullOrEmpty(m_Comments_TX) And String.IsNullOrEmpty(Value) Then
                m_Comments_TX = Value
                NotifyPropertyChanged("Comments_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Comments_TX) AndAlso
                    Not Value.Equals(m_Comments_TX) Then
                m_Comments_TX = Value
                NotifyPropertyChanged("Comments_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Creat_DT
    ' ==========================================================================
    Dim m_Creat_DT As Date?
    ''' <summary>
    ''' Date columns follow the same three-way rule as the decimals, with equality checked by
    ''' DateTime.Equals through the nullable.
    ''' </summary>
    Property Creat_DT As Date?
        Get
            If m_Creat_DT Is Nothing Then Return Nothing
            Return CDate(m_Creat_DT)
        End Get
        Set(Value As Date?)
            If Value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso
                not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Creat_BY
    ' ==========================================================================
    Dim m_Creat_BY As String
    ''' <summary>
    ''' Copied with the other columns everywhere. Nothing in this class fills it in by itself.
    ''' </summary>
    Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
                    Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Mod_DT
    ' ==========================================================================
    Dim m_Mod_DT As Date?
    ''' <summary>
    ''' Like Creat_DT, it is only assigned through this property, the loading constructor, the dto
    ''' load, the clone or CancelEdit.
    ''' </summary>
    Property Mod_DT As Date?
        Get
            If m_Mod_DT Is Nothing Then Return Nothing
            Return CDate(m_Mod_DT)
        End Get
        Set(Value As Date?)
            If Value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso
                not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Mod_BY
    ' ==========================================================================
    Dim m_Mod_BY As String
    Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
                    Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Activ_YN
    ' ==========================================================================
    Dim m_Activ_YN As String
    ''' <summary>
    ''' LoadDefaults sets this to "Y" for new lines. Assigning "" over "Y" falls into the second
    ''' branch, which clears it and notifies.
    ''' </summary>
    Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
                    Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Style_TX
    ' ==========================================================================
    Dim m_Style_TX As String
    Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso
                    Not Value.Equals(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Size_TX
    ' ==========================================================================
    Dim m_Size_TX As String
    Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso
                    Not Value.Equals(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Size
    ' ==========================================================================
    Dim m_Size As String
    ''' <summary>
    ''' A column separate from Size_TX. Both are carried through every copy list on their own.
    ''' </summary>
    Property Size As String
        Get
            Return m_Size
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size) Then
                m_Size = Value
                NotifyPropertyChanged("Size")
            ElseIf Not String.IsNullOrEmpty(m_Size) And String.IsNullOrEmpty(Value) Then
                m_Size = Value
                NotifyPropertyChanged("Size")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size) AndAlso
                    Not Value.Equals(m_Size) Then
                m_Size = Value
                NotifyPropertyChanged("Size")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Unit_Name_TX
    ' ==========================================================================
    Dim m_Unit_Name_TX As String
    Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso
                    Not Value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Mfg_ID
    ' ==========================================================================
    Dim m_Mfg_ID As Decimal?
    Property Mfg_ID As Decimal?
        Get
            If m_Mfg_ID Is Nothing Then Return Nothing
            Return CDec(m_Mfg_ID)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Mfg_ID Is Nothing Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID IsNot Nothing And Value Is Nothing Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value IsNot Nothing AndAlso m_Mfg_ID IsNot Nothing AndAlso
                not Value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Color_ID
    ' ==========================================================================
    Dim m_Color_ID As Decimal?
    Property Color_ID As Decimal?
        Get
            If m_Color_ID Is Nothing Then Return Nothing
            Return CDec(m_Color_ID)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Color_ID Is Nothing Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID IsNot Nothing And Value Is Nothing Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value IsNot Nothing AndAlso m_Color_ID IsNot Nothing AndAlso
                not Value.Equals(m_Color_ID) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Vendor_Name_TX
    ' ==========================================================================
    Dim m_Vendor_Name_TX As String
    ''' <summary>
    ''' Vendor name text that the line carries. It is stored and notified under the same blank-aware
    ''' string rule as the other text columns.
    ''' </summary>
    Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso
                    Not Value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Color_Name_TX
    ' ==========================================================================
    Dim m_Color_Name_TX As String
    Property Color_Name_TX As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso
                    Not Value.Equals(m_Color_Name_TX) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  ItemNum
    ' ==========================================================================
    Dim m_ItemNum As String
    ''' <summary>
    ''' A column separate from ItemNo. Both are copied independently, so changing one leaves the
    ''' other alone.
    ''' </summary>
    Property ItemNum As String
        Get
            Return m_ItemNum
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso
                    Not Value.Equals(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Ref_Unit_CD
    ' ==========================================================================
    Dim m_Ref_Unit_CD As Decimal?
    Property Ref_Unit_CD As Decimal?
        Get
            If m_Ref_Unit_CD Is Nothing Then Return Nothing
            Return CDec(m_Ref_Unit_CD)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Ref_Unit_CD Is Nothing Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD IsNot Nothing And Value Is Nothing Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value IsNot Nothing AndAlso m_Ref_Unit_CD IsNot Nothing AndAlso
                not Value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Warehouse_Name_TX
    ' ==========================================================================
    Dim m_Warehouse_Name_TX As String
    Property Warehouse_Name_TX As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso
                    Not Value.Equals(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Default_Warehouse_Location_ID
    ' ==========================================================================
    Dim m_Default_Warehouse_Location_ID As Decimal?
    ''' <summary>
    ''' Nullable location id copied through every list. Nothing in this class derives it or checks
    ''' it against Warehouse_ID.
    ''' </summary>
    Property Default_Warehouse_Location_ID As Decimal?
        Get
            If m_Default_Warehouse_Location_ID Is Nothing Then Return Nothing
            Return CDec(m_Default_Warehouse_Location_ID)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Default_Warehouse_Location_ID Is Nothing Then
                m_Default_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            ElseIf m_Default_Warehouse_Location_ID IsNot Nothing And Value Is Nothing Then
                m_Default_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            ElseIf Value IsNot Nothing AndAlso m_Default_Warehouse_Location_ID IsNot Nothing AndAlso
                not Value.Equals(m_Default_Warehouse_Location_ID) Then
                m_Default_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Location_Name_TX
    ' ==========================================================================
    Dim m_Location_Name_TX As String
    Property Location_Name_TX As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso
                    Not Value.Equals(m_Location_Name_TX) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Received_Qty
    ' ==========================================================================
    Dim m_Received_Qty As Decimal?
    ''' <summary>
    ''' Quantity received so far. DiffQty returns 0 while this is Nothing, so no difference shows
    ''' until a received figure is present.
    ''' </summary>
    Property Received_Qty As Decimal?
        Get
            If m_Received_Qty Is Nothing Then Return Nothing
            Return CDec(m_Received_Qty)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Received_Qty Is Nothing Then
                m_Received_Qty = Value
                NotifyPropertyChanged("Received_Qty")
            ElseIf m_Received_Qty IsNot Nothing And Value Is Nothing Then
                m_Received_Qty = Value
                NotifyPropertyChanged("Received_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Received_Qty IsNot Nothing AndAlso
                not Value.Equals(m_Received_Qty) Then
                m_Received_Qty = Value
                NotifyPropertyChanged("Received_Qty")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Case_Cost_NR
    ' ==========================================================================
    Dim m_Case_Cost_NR As Decimal?
    ''' <summary>
    ''' Cost of one case. Together with Case_Qty_NR it drives Cost_NR in Validate. None of the
    ''' derived amounts reads it directly.
    ''' </summary>
    Property Case_Cost_NR As Decimal?
        Get
            If m_Case_Cost_NR Is Nothing Then Return Nothing
            Return CDec(m_Case_Cost_NR)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Case_Cost_NR Is Nothing Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf m_Case_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf Value IsNot Nothing AndAlso m_Case_Cost_NR IsNot Nothing AndAlso
                not Value.Equals(m_Case_Cost_NR) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Case_Qty_NR
    ' ==========================================================================
    Dim m_Case_Qty_NR As Decimal?
    ''' <summary>
    ''' Units per case, and the pivot of all three Validate rules. Zero is treated as one when
    ''' deriving Case_NR and in ExtCaseQtyCost, but it stops the Cost_NR calculation.
    ''' </summary>
    Property Case_Qty_NR As Decimal?
        Get
            If m_Case_Qty_NR Is Nothing Then Return Nothing
            Return CDec(m_Case_Qty_NR)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Case_Qty_NR Is Nothing Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf m_Case_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf Value IsNot Nothing AndAlso m_Case_Qty_NR IsNot Nothing AndAlso
                not Value.Equals(m_Case_Qty_NR) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Case_NR
    ' ==========================================================================
    Dim m_Case_NR As Decimal?
    ''' <summary>
    ''' Cases ordered. It can hold a fraction when derived from Qty_NR, and it feeds CaseQty and
    ''' ExtCaseQtyCost.
    ''' </summary>
    Property Case_NR As Decimal?
        Get
            If m_Case_NR Is Nothing Then Return Nothing
            Return CDec(m_Case_NR)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Case_NR Is Nothing Then
                m_Case_NR = Value
                NotifyPropertyChanged("Case_NR")
            ElseIf m_Case_NR IsNot Nothing And Value Is Nothing Then
                m_Case_NR = Value
                NotifyPropertyChanged("Case_NR")
            ElseIf Value IsNot Nothing AndAlso m_Case_NR IsNot Nothing AndAlso
                not Value.Equals(m_Case_NR) Then
                m_Case_NR = Value
                NotifyPropertyChanged("Case_NR")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Discontinued_YN
    ' ==========================================================================
    Dim m_Discontinued_YN As String
    ''' <summary>
    ''' Flag text copied unchanged. Nothing in this class interprets it.
    ''' </summary>
    Property Discontinued_YN As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso
                    Not Value.Equals(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Ref_Item_CD
    ' ==========================================================================
    Dim m_Ref_Item_CD As String
    Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso
                    Not Value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Category_Name_Tx
    ' ==========================================================================
    Dim m_Category_Name_Tx As String
    ''' <summary>
    ''' Read by DeptAndCategory as the second line of the label.
    ''' </summary>
    Property Category_Name_Tx As String
        Get
            Return m_Category_Name_Tx
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_Tx) Then
                m_Category_Name_Tx = Value
                NotifyPropertyChanged("Category_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_Tx) And String.IsNullOrEmpty(Value) Then
                m_Category_Name_Tx = Value
                NotifyPropertyChanged("Category_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_Tx) AndAlso
                    Not Value.Equals(m_Category_Name_Tx) Then
                m_Category_Name_Tx = Value
                NotifyPropertyChanged("Category_Name_Tx")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Dept_Name_Tx
    ' ==========================================================================
    Dim m_Dept_Name_Tx As String
    ''' <summary>
    ''' Read by DeptAndCategory as the first line of the label, before the line break.
    ''' </summary>
    Property Dept_Name_Tx As String
        Get
            Return m_Dept_Name_Tx
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_Tx) Then
                m_Dept_Name_Tx = Value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_Tx) And String.IsNullOrEmpty(Value) Then
                m_Dept_Name_Tx = Value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_Tx) AndAlso
                    Not Value.Equals(m_Dept_Name_Tx) Then
                m_Dept_Name_Tx = Value
                NotifyPropertyChanged("Dept_Name_Tx")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  ItemNo
    ' ==========================================================================
    Dim m_ItemNo As String
    ''' <summary>
    ''' A column separate from ItemNum, with its own field in every copy list.
    ''' </summary>
    Property ItemNo As String
        Get
            Return m_ItemNo
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNo) Then
                m_ItemNo = Value
                NotifyPropertyChanged("ItemNo")
            ElseIf Not String.IsNullOrEmpty(m_ItemNo) And String.IsNullOrEmpty(Value) Then
                m_ItemNo = Value
                NotifyPropertyChanged("ItemNo")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNo) AndAlso
                    Not Value.Equals(m_ItemNo) Then
                m_ItemNo = Value
                NotifyPropertyChanged("ItemNo")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Sort_Order_NR
    ' ==========================================================================
    Dim m_Sort_Order_NR As Decimal?
    ''' <summary>
    ''' Position among the order's lines. LoadDefaults gives a new line the list's maximum plus one,
    ''' and it is a Decimal? like the other numeric columns.
    ''' </summary>
    Property Sort_Order_NR As Decimal?
        Get
            If m_Sort_Order_NR Is Nothing Then Return Nothing
            Return CDec(m_Sort_Order_NR)
        End Get
        Set(Value As Decimal?)
            If Value IsNot Nothing And m_Sort_Order_NR Is Nothing Then
                m_Sort_Order_NR = Value
                NotifyPropertyChanged("Sort_Order_NR")
            ElseIf m_Sort_Order_NR IsNot Nothing And Value Is Nothing Then
                m_Sort_Order_NR = Value
                NotifyPropertyChanged("Sort_Order_NR")
            ElseIf Value IsNot Nothing AndAlso m_Sort_Order_NR IsNot Nothing AndAlso
                not Value.Equals(m_Sort_Order_NR) Then
                m_Sort_Order_NR = Value
                NotifyPropertyChanged("Sort_Order_NR")
            End If
        End Set
    End Property
    ' ==========================================================================
    '  Vendor_Unit_TX
    ' ==========================================================================
    Dim m_Vendor_Unit_TX As String
    ''' <summary>
    ''' Vendor unit text, stored and notified under the same blank-aware string rule as the other
    ''' text columns.
    ''' </summary>
    Property Vendor_Unit_TX As String
        Get
            Return m_Vendor_Unit_TX
        End Get
        Set(Value As String)
            'Notify if nullability changes or if both have values and the 2 values are different
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Unit_TX) Then
                m_Vendor_Unit_TX = Value
                NotifyPropertyChanged("Vendor_Unit_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Unit_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Unit_TX = Value
                NotifyPropertyChanged("Vendor_Unit_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Unit_TX) AndAlso
                    Not Value.Equals(m_Vendor_Unit_TX) Then
                m_Vendor_Unit_TX = Value
                NotifyPropertyChanged("Vendor_Unit_TX")
            End If
        End Set
    End Property
    ' ==========================================================================
    '   Original value variables
    '=============================================================================
    '  OrgPO_Detail_ID
    ' ==========================================================================
    Dim m_OrgPO_Detail_ID As Decimal?
    ''' <summary>
    ''' Read-only view of the value taken by the last AcceptChanges. It is Nothing until
    ''' AcceptChanges first runs, and BeginEdit and CancelEdit leave it untouched.
    ''' </summary>
    ReadOnly Property OriginalPO_Detail_ID As Decimal?
        Get
            Return m_OrgPO_Detail_ID
        End Get
    End Property
    ' ==========================================================================
    '  OrgPO_ID
    ' ==========================================================================
    Dim m_OrgPO_ID As Decimal?
    ReadOnly Property OriginalPO_ID As Decimal?
        Get
            Return m_OrgPO_ID
        End Get
    End Property
    ' ==========================================================================
    '  OrgItem_ID
    ' ==========================================================================
    Dim m_OrgItem_ID As Decimal?
    ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    ' ==========================================================================
    '  OrgVendor_PartNo_TX
    ' ==========================================================================
    Dim m_OrgVendor_PartNo_TX As String
    ReadOnly Property OriginalVendor_PartNo_TX As String
        Get
            Return m_OrgVendor_PartNo_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgItem_Desc_TX
    ' ==========================================================================
    Dim m_OrgItem_Desc_TX As String
    ReadOnly Property OriginalItem_Desc_TX As String
        Get
            Return m_OrgItem_Desc_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgWarehouse_ID
    ' ==========================================================================
    Dim m_OrgWarehouse_ID As Decimal?
    ReadOnly Property OriginalWarehouse_ID As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    ' ==========================================================================
    '  OrgQty_NR
    ' ==========================================================================
    Dim m_OrgQty_NR As Decimal?
    ''' <summary>
    ''' Comparing this to Qty_NR shows whether the quantity moved since the line was last accepted,
    ''' for example after LoadDataFromDto with Accept True.
    ''' </summary>
    ReadOnly Property OriginalQty_NR As Decimal?
        Get
            Return m_OrgQty_NR
        End Get
    End Property
    ' ==========================================================================
    '  OrgCost_NR
    ' ==========================================================================
    Dim m_OrgCost_NR As Decimal?
    ''' <summary>
    ''' Keeps the accepted unit cost even after Validate has recalculated Cost_NR from the case
    ''' figures.
    ''' </summary>
    ReadOnly Property OriginalCost_NR As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    ' ==========================================================================
    '  OrgComments_TX
    ' ==========================================================================
    Dim m_OrgComments_TX As String
    ReadOnly Property OriginalComments_TX As String
        Get
            Return m_OrgComments_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgCreat_DT
    ' ==========================================================================
    Dim m_OrgCreat_DT As Date?
    ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    ' ==========================================================================
    '  OrgCreat_BY
    ' ==========================================================================
    Dim m_OrgCreat_BY As String
    ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    ' ==========================================================================
    '  OrgMod_DT
    ' ==========================================================================
    Dim m_OrgMod_DT As Date?
    ReadOnly Property OriginalMod_DT As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    ' ==========================================================================
    '  OrgMod_BY
    ' ==========================================================================
    Dim m_OrgMod_BY As String
    ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    ' ==========================================================================
    '  OrgActiv_YN
    ' ==========================================================================
    Dim m_OrgActiv_YN As String
    ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    ' ==========================================================================
    '  OrgStyle_TX
    ' ==========================================================================
    Dim m_OrgStyle_TX As String
    ReadOnly Property OriginalStyle_TX As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgSize_TX
    ' ==========================================================================
    Dim m_OrgSize_TX As String
    ReadOnly Property OriginalSize_TX As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgSize
    ' ==========================================================================
    Dim m_OrgSize As String
    ReadOnly Property OriginalSize As String
        Get
            Return m_OrgSize
        End Get
    End Property
    ' ==========================================================================
    '  OrgUnit_Name_TX
    ' ==========================================================================
    Dim m_OrgUnit_Name_TX As String
    ReadOnly Property OriginalUnit_Name_TX As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgMfg_ID
    ' ==========================================================================
    Dim m_OrgMfg_ID As Decimal?
    ReadOnly Property OriginalMfg_ID As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    ' ==========================================================================
    '  OrgColor_ID
    ' ==========================================================================
    Dim m_OrgColor_ID As Decimal?
    ReadOnly Property OriginalColor_ID As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property
    ' ==========================================================================
    '  OrgVendor_Name_TX
    ' ==========================================================================
    Dim m_OrgVendor_Name_TX As String
    ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgColor_Name_TX
    ' ==========================================================================
    Dim m_OrgColor_Name_TX As String
    ReadOnly Property OriginalColor_Name_TX As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgItemNum
    ' ==========================================================================
    Dim m_OrgItemNum As String
    ReadOnly Property OriginalItemNum As String
        Get
            Return m_OrgItemNum
        End Get
    End Property
    ' ==========================================================================
    '  OrgRef_Unit_CD
    ' ==========================================================================
    Dim m_OrgRef_Unit_CD As Decimal?
    ReadOnly Property OriginalRef_Unit_CD As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    ' ==========================================================================
    '  OrgWarehouse_Name_TX
    ' ==========================================================================
    Dim m_OrgWarehouse_Name_TX As String
    ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgDefault_Warehouse_Location_ID
    ' ==========================================================================
    Dim m_OrgDefault_Warehouse_Location_ID As Decimal?
    ReadOnly Property OriginalDefault_Warehouse_Location_ID As Decimal?
        Get
            Return m_OrgDefault_Warehouse_Location_ID
        End Get
    End Property
    ' ==========================================================================
    '  OrgLocation_Name_TX
    ' ==========================================================================
    Dim m_OrgLocation_Name_TX As String
    ReadOnly Property OriginalLocation_Name_TX As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property
    ' ==========================================================================
    '  OrgReceived_Qty
    ' ==========================================================================
    Dim m_OrgReceived_Qty As Decimal?
    ReadOnly Property OriginalReceived_Qty As Decimal?
        Get
            Return m_OrgReceived_Qty
        End Get
    End Property
    ' ==========================================================================
    '  OrgCase_Cost_NR
    ' ==========================================================================
    Dim m_OrgCase_Cost_NR As Decimal?
    ReadOnly Property OriginalCase_Cost_NR As Decimal?
        Get
            Return m_OrgCase_Cost_NR
        End Get
    End Property
    ' ==========================================================================
    '  OrgCase_Qty_NR
    ' ==========================================================================
    Dim m_OrgCase_Qty_NR As Decimal?
    ''' <summary>
    ''' Accepted units per case. It stays fixed while Case_Qty_NR is edited and Validate recomputes
    ''' the related figures.
    ''' </summary>
    ReadOnly Property OriginalCase_Qty_NR As Decimal?
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property
    ' ==========================================================================
    '  OrgCase_NR
    ' ==========================================================================
    Dim m_OrgCase_NR As Decimal?
    ReadOnly Property OriginalCase_NR As Decimal?
        Get
            Return m_OrgCase_NR
        End Get
    End Property
    ' ==========================================================================
    '  OrgDiscontinued_YN
    ' ==========================================================================
    Dim m_OrgDiscontinued_YN As String
    ReadOnly Property OriginalDiscontinued_YN As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property
    ' ==========================================================================
    '  OrgRef_Item_CD
    ' ==========================================================================
    Dim m_OrgRef_Item_CD As String
    ReadOnly Property OriginalRef_Item_CD As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    ' ==========================================================================
    '  OrgCategory_Name_Tx
    ' ==========================================================================
    Dim m_OrgCategory_Name_Tx As String
    ReadOnly Property OriginalCategory_Name_Tx As String
        Get
            Return m_OrgCategory_Name_Tx
        End Get
    End Property
    ' ==========================================================================
    '  OrgDept_Name_Tx
    ' ==========================================================================
    Dim m_OrgDept_Name_Tx As String
    ReadOnly Property OriginalDept_Name_Tx As String
        Get
            Return m_OrgDept_Name_Tx
        End Get
    End Property
    ' ==========================================================================
    '  OrgItemNo
    ' ==========================================================================
    Dim m_OrgItemNo As String
    ReadOnly Property OriginalItemNo As String
        Get
            Return m_OrgItemNo
        End Get
    End Property
    ' ==========================================================================
    '  OrgSort_Order_NR
    ' ==========================================================================
    Dim m_OrgSort_Order_NR As Decimal?
    ''' <summary>
    ''' Accepted sort position, which stays unchanged when Sort_Order_NR is set again in the current
    ''' edit.
    ''' </summary>
    ReadOnly Property OriginalSort_Order_NR As Decimal?
        Get
            Return m_OrgSort_Order_NR
        End Get
    End Property
    ' ==========================================================================
    '  OrgVendor_Unit_TX
    ' ==========================================================================
    Dim m_OrgVendor_Unit_TX As String
    ReadOnly Property OriginalVendor_Unit_TX As String
        Get
            Return m_OrgVendor_Unit_TX
        End Get
    End Property
    ' ==========================================================================
    '  ID property (Key access for use in Collections)
    ' ==========================================================================
    Overrides ReadOnly Property PkId As Object
        Get
            ' Collections key lines by PO_Detail_ID. An unsaved line returns Nothing here, and a
            ' clone returns the same key as its source.
            Return PO_Detail_ID
        End Get
    End Property
    ' ==========================================================================
    '  Load From / Get (Convert to) Dto
    ' ==========================================================================
    Public Sub LoadDataFromDto(dto As PosCommon.dtoPurchaseOrderDtl)
        ' A load that does not say otherwise accepts the loaded values as the originals.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Fills the line from a dto through the public setters, between StartDataLoad and EndDataLoad.
    ''' Each column notifies only if it differs from what the line already held. With Accept True
    ''' the loaded state becomes the original state, and child dtos are loaded last either way.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoPurchaseOrderDtl, ByVal Accept As Boolean)
        StartDataLoad()
        ' The dto is kept in m_Dto until a later load or GetDto replaces it.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        'Initialize instance data (usually from SELECT *)
        IsDeleted = dto.IsDeleted
        ' Because the setters are used, an empty string in the dto does not replace a Nothing
        ' already held, and a decimal that differs only in scale is not stored.
        PO_Detail_ID = dto.PO_Detail_ID

        PO_ID = dto.PO_ID

        Item_ID = dto.Item_ID

        Vendor_PartNo_TX = dto.Vendor_PartNo_TX

        Item_Desc_TX = dto.Item_Desc_TX

        Warehouse_ID = dto.Warehouse_ID

        Qty_NR = dto.Qty_NR

        Cost_NR = dto.Cost_NR

        Comments_TX = dto.Comments_TX

        Creat_DT = dto.Creat_DT

        Creat_BY = dto.Creat_BY

        Mod_DT = dto.Mod_DT

        Mod_BY = dto.Mod_BY

        Activ_YN = dto.Activ_YN

        Style_TX = dto.Style_TX

        Size_TX = dto.Size_TX

        Size = dto.Size

        Unit_Name_TX = dto.Unit_Name_TX

        Mfg_ID = dto.Mfg_ID

        Color_ID = dto.Color_ID

        Vendor_Name_TX = dto.Vendor_Name_TX

        Color_Name_TX = dto.Color_Name_TX

        ItemNum = dto.ItemNum

        Ref_Unit_CD = dto.Ref_Unit_CD

        Warehouse_Name_TX = dto.Warehouse_Name_TX

        Default_Warehouse_Location_ID = dto.Default_Warehouse_Location_ID

        Location_Name_TX = dto.Location_Name_TX

        Received_Qty = dto.Received_Qty

        Case_Cost_NR = dto.Case_Cost_NR

        Case_Qty_NR = dto.Case_Qty_NR

        Case_NR = dto.Case_NR

        Discontinued_YN = dto.Discontinued_YN

        Ref_Item_CD = dto.Ref_Item_CD

        Category_Name_Tx = dto.Category_Name_Tx

        Dept_Name_Tx = dto.Dept_Name_Tx

        ItemNo = dto.ItemNo

        Sort_Order_NR = dto.Sort_Order_NR

        Vendor_Unit_TX = dto.Vendor_Unit_TX

        EndDataLoad()
        ' AcceptChanges runs only after EndDataLoad, so its copy is taken once every column from
        ' the dto has been assigned.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs whether Accept is True or False.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and keeps it in m_Dto, so a dto returned earlier is no longer
    ''' the one this line refers to.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoPurchaseOrderDtl
        m_Dto = New PosCommon.dtoPurchaseOrderDtl
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority: an inserted line sets only IsInserted and does not set
        ' HasChanges, while an existing line with edits sets HasChanges.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, so a nullable column passes Nothing through
        ' unchanged.
        m_Dto.PO_Detail_ID = PO_Detail_ID

        m_Dto.PO_ID = PO_ID

        m_Dto.Item_ID = Item_ID

        m_Dto.Vendor_PartNo_TX = Vendor_PartNo_TX

        m_Dto.Item_Desc_TX = Item_Desc_TX

        m_Dto.Warehouse_ID = Warehouse_ID

        m_Dto.Qty_NR = Qty_NR

        m_Dto.Cost_NR = Cost_NR

        m_Dto.Comments_TX = Comments_TX

        m_Dto.Creat_DT = Creat_DT

        m_Dto.Creat_BY = Creat_BY

        m_Dto.Mod_DT = Mod_DT

        m_Dto.Mod_BY = Mod_BY

        m_Dto.Activ_YN = Activ_YN

        m_Dto.Style_TX = Style_TX

        m_Dto.Size_TX = Size_TX

        m_Dto.Size = Size

        m_Dto.Unit_Name_TX = Unit_Name_TX

        m_Dto.Mfg_ID = Mfg_ID

        m_Dto.Color_ID = Color_ID

        m_Dto.Vendor_Name_TX = Vendor_Name_TX

        m_Dto.Color_Name_TX = Color_Name_TX

        m_Dto.ItemNum = ItemNum

        m_Dto.Ref_Unit_CD = Ref_Unit_CD

        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX

        m_Dto.Default_Warehouse_Location_ID = Default_Warehouse_Location_ID

        m_Dto.Location_Name_TX = Location_Name_TX

        m_Dto.Received_Qty = Received_Qty

        m_Dto.Case_Cost_NR = Case_Cost_NR

        m_Dto.Case_Qty_NR = Case_Qty_NR

        m_Dto.Case_NR = Case_NR

        m_Dto.Discontinued_YN = Discontinued_YN

        m_Dto.Ref_Item_CD = Ref_Item_CD

        m_Dto.Category_Name_Tx = Category_Name_Tx

        m_Dto.Dept_Name_Tx = Dept_Name_Tx

        m_Dto.ItemNo = ItemNo

        m_Dto.Sort_Order_NR = Sort_Order_NR

        m_Dto.Vendor_Unit_TX = Vendor_Unit_TX

        ' Child dtos are attached after every column has been copied, just before the dto is
        ' returned.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Builds the copy with the parameterless constructor, so LoadNew runs for the clone first.
    ''' Each column is then assigned through the setters, which store a value only when it differs
    ''' from what the new line already holds.
    ''' </summary>
    Public Function GetClone() As PurchaseOrderDtl
        Dim clone As PurchaseOrderDtl = New PurchaseOrderDtl
        ' A new GUID makes the clone's dto distinct from the source's. PO_Detail_ID is copied
        ' unchanged, so both lines carry the same key.
        clone.DtoGUID = System.Guid.NewGuid
        clone.PO_Detail_ID = PO_Detail_ID
        clone.PO_ID = PO_ID
        clone.Item_ID = Item_ID
        clone.Vendor_PartNo_TX = Vendor_PartNo_TX
        clone.Item_Desc_TX = Item_Desc_TX
        clone.Warehouse_ID = Warehouse_ID
        clone.Qty_NR = Qty_NR
        clone.Cost_NR = Cost_NR
        clone.Comments_TX = Comments_TX
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Style_TX = Style_TX
        clone.Size_TX = Size_TX
        clone.Size = Size
        clone.Unit_Name_TX = Unit_Name_TX
        clone.Mfg_ID = Mfg_ID
        clone.Color_ID = Color_ID
        clone.Vendor_Name_TX = Vendor_Name_TX
        clone.Color_Name_TX = Color_Name_TX
        clone.ItemNum = ItemNum
        clone.Ref_Unit_CD = Ref_Unit_CD
        clone.Warehouse_Name_TX = Warehouse_Name_TX
        clone.Default_Warehouse_Location_ID = Default_Warehouse_Location_ID
        clone.Location_Name_TX = Location_Name_TX
        clone.Received_Qty = Received_Qty
        clone.Case_Cost_NR = Case_Cost_NR
        clone.Case_Qty_NR = Case_Qty_NR
        clone.Case_NR = Case_NR
        clone.Discontinued_YN = Discontinued_YN
        clone.Ref_Item_CD = Ref_Item_CD
        clone.Category_Name_Tx = Category_Name_Tx
        clone.Dept_Name_Tx = Dept_Name_Tx
        clone.ItemNo = ItemNo
        clone.Sort_Order_NR = Sort_Order_NR
        clone.Vendor_Unit_TX = Vendor_Unit_TX
        ' ParentList, IsDeleted, the original and snapshot fields, Qty_Added_To_Inventory,
        ' Current_Inventory_NR and Location_No_Inventory_TX are not assigned here, so the clone
        ' does not take those from the source.
        Return clone
    End Function
End Class
