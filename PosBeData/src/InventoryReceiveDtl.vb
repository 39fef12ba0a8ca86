' Models one received-inventory detail row as a change-tracking business object. Every column
' exchanged with the DTO sits in a nullable backing field, and its setter stores the value and
' raises NotifyPropertyChanged only when the value really changes. On top of those columns the
' class derives case count, case cost, unit cost, extended cost and available quantity. Validate
' keeps quantity, case count and unit cost in step when it is told which property changed.
' BeginEdit and CancelEdit snapshot and restore the m_Old fields, while AcceptChanges writes the
' separate m_Org baseline read by the Original properties. Data comes in through LoadDataFromDto,
' normally followed by AcceptChanges, and goes out through GetDto, which builds a fresh
' dtoInventoryReceiveDtl on each call.
Imports PosCommon
Imports GalriVik

''' <summary>
''' Relies on inherited members for change notification, edit and load state and the required-field
''' list, namely NotifyPropertyChanged, m_Editing, m_NewObject, StartDataLoad, EndDataLoad,
''' IsDeleted, IsInserted and HasChanges; only their use here is visible.
''' </summary>
Public Class InventoryReceiveDtl
    Inherits BaseBizDataObject

    ''' <summary>
    ''' The base defaults run first, then Activ_YN becomes "Y". The string setter raises a
    ''' notification only if the stored value was not already "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Starts from PO_Qty, or 0 when it is Nothing, and subtracts Received_Qty and Qty_NR only when
    ''' each is present and positive, so null or negative amounts count as zero. For example PO_Qty
    ''' 100, Received_Qty 40 and Qty_NR 25 give 35. The result is not clamped: PO_Qty 10,
    ''' Received_Qty 8 and Qty_NR 5 give -3.
    ''' </summary>
    Public ReadOnly Property AvailableQty As Decimal
        Get
            Dim dAvailableQty As Decimal = PO_Qty.GetValueOrDefault()
            ' A nullable comparison with a missing value is not True, but the IsNot Nothing check
            ' short-circuits first anyway.
            If Received_Qty IsNot Nothing AndAlso Received_Qty > 0 Then dAvailableQty -= Received_Qty
            If Qty_NR IsNot Nothing AndAlso Qty_NR > 0 Then dAvailableQty -= Qty_NR
            Return dAvailableQty
        End Get
    End Property

    ''' <summary>
    ''' The base validation runs first. After that, only the names Case_Qty_NR, Case_NR and Qty_NR
    ''' trigger the derivations below, and any other property name passes through with no
    ''' recalculation.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop)
        '#Region "RequiredFieldsCheck"
        If Not m_RequiredFieldsInitiallized Then
            m_RequiredFields.Add("Location_ID")

            m_RequiredFieldsInitiallized = True
        End If
        '#End Region '"RequiredFieldsCheck"

        If prop = "Case_Qty_NR" Or prop = "Case_NR" Then
            If Case_Qty_NR IsNot Nothing AndAlso Case_Qty_NR <> 0 Then
                If Case_Cost_NR IsNot Nothing AndAlso Case_Cost_NR <> 0 Then
                    Cost_NR = Case_Cost_NR / Case_Qty_NR
                End If
            End If
        End If

        ' This step runs after the cost step and rebuilds the unit quantity from cases: Case_NR 3
        ' times Case_Qty_NR 12 gives Qty_NR 36. If no case count is cached, reading Case_NR first
        ' derives it from the current Qty_NR. A Case_Qty_NR of 0 with a cached case count sets
        ' Qty_NR to 0.
        If prop = "Case_Qty_NR" Or prop = "Case_NR" Then
            If Case_Qty_NR IsNot Nothing Then
                If Case_NR IsNot Nothing Then
                    Qty_NR = Case_NR * Case_Qty_NR
                End If
            End If
        End If

        ' This is the reverse direction when the unit quantity changes. Taken together, the outer
        ' and inner conditions allow the division only when both values are present, Case_Qty_NR
        ' is nonzero and Qty_NR is nonzero. Qty_NR 30 with Case_Qty_NR 12 gives Case_NR 2.5, so
        ' fractional cases are kept. A Qty_NR of 0 or Nothing leaves Case_NR as it was.
        If prop = "Qty_NR" Then
            If Case_Qty_NR Is Nothing OrElse Qty_NR Is Nothing OrElse _
               (Case_Qty_NR IsNot Nothing AndAlso Qty_NR IsNot Nothing AndAlso Case_Qty_NR <> 0) Then
                If Qty_NR IsNot Nothing AndAlso Case_Qty_NR IsNot Nothing AndAlso Qty_NR <> 0 Then
                    Case_NR = Qty_NR / Case_Qty_NR
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cache and backing store for Case_NR. It is not part of the edit snapshot, the original
    ''' values, the DTO or the clone, so it exists only in memory and is either derived or set
    ''' directly.
    ''' </summary>
    Private m_Case_NR As Decimal?
    ''' <summary>
    ''' Case_Cost_NR has no storage of its own and is always expressed through Cost_NR and
    ''' Case_Qty_NR. The getter returns case size times unit cost, for example 12 × 2.50 = 30, and
    ''' returns 0 rather than Nothing when either input is missing.
    ''' </summary>
    Public Property Case_Cost_NR As Decimal?
        Get
            If Case_Qty_NR IsNot Nothing AndAlso Cost_NR IsNot Nothing Then
                Return Case_Qty_NR * Cost_NR
            Else
                Return 0
            End If
        End Get
        Set(value As Decimal?)
            ' The setter converts a case cost into a unit cost: 30 with Case_Qty_NR 12 stores
            ' Cost_NR 2.5. A value of Nothing or 0, or a missing or zero Case_Qty_NR, forces
            ' Cost_NR to 0. Case_Qty_NR must therefore be set before this property, or the cost is
            ' lost.
            If If(Case_Qty_NR Is Nothing, False, (Case_Qty_NR <> 0)) AndAlso value IsNot Nothing AndAlso value <> 0 Then
                Cost_NR = value / Case_Qty_NR
            Else
                Cost_NR = 0
            End If
        End Set
    End Property
    ''' <summary>
    ''' Case count in cases, with lazy derivation from Qty_NR and Case_Qty_NR whenever nothing has
    ''' been stored yet.
    ''' </summary>
    Public Property Case_NR As Decimal?
        Get
            ' The value is derived only when no value is cached and both inputs are present and
            ' nonzero: Qty_NR 24 with Case_Qty_NR 6 caches 4. After that, later changes to Qty_NR
            ' do not refresh it unless Validate("Qty_NR") runs or Nothing is assigned to clear the
            ' cache.
            If m_Case_NR Is Nothing AndAlso Case_Qty_NR IsNot Nothing AndAlso Qty_NR IsNot Nothing AndAlso Case_Qty_NR <> 0 AndAlso Qty_NR <> 0 Then
                m_Case_NR = Qty_NR / Case_Qty_NR
            End If
            Return m_Case_NR
        End Get
        Set(value As Decimal?)
            ' This branch runs only when both the old and new values are present and differ,
            ' because a nullable comparison with a missing side is not True.
            If m_Case_NR <> value AndAlso value IsNot Nothing AndAlso m_Case_NR IsNot Nothing Then
                m_Case_NR = value
                NotifyPropertyChanged("Case_NR")
            ElseIf value IsNot Nothing AndAlso m_Case_NR Is Nothing Then
                m_Case_NR = value
                NotifyPropertyChanged("Case_NR")
            ElseIf value Is Nothing AndAlso m_Case_NR IsNot Nothing Then
                m_Case_NR = value
                NotifyPropertyChanged("Case_NR")
            Else
                ' An equal value, or Nothing over Nothing, is stored without raising any
                ' notification.
                m_Case_NR = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Quantity times unit cost, rounded to two places with midpoints away from zero. For example 7
    ''' × 1.235 = 8.645 becomes 8.65. Returns 0 when either factor is missing; the arithmetic stays
    ''' in Decimal.
    ''' </summary>
    Public ReadOnly Property ExtCost As Decimal
        Get
            If Qty_NR IsNot Nothing AndAlso Cost_NR IsNot Nothing Then
                Return Math.Round((Qty_NR * Cost_NR).Value, 2, MidpointRounding.AwayFromZero)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Plain flag with no change notification. It is not snapshotted, not accepted, and not copied
    ''' to the DTO or the clone.
    ''' </summary>
    Dim _Serialize_YN As String
    Public Property Serialize_YN() As String
        Get
            Return _Serialize_YN
        End Get
        Set(value As String)
            _Serialize_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Public New
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' All initial setup for a new row is delegated to the inherited LoadNew.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Public New
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New( _
            ByVal nInventory_Receive_Dtl_ID As Decimal?, _
            ByVal nPO_Dtl_ID As Decimal?, _
            ByVal nQty_NR As Decimal?, _
            ByVal nCost_NR As Decimal?, _
            ByVal nLocation_ID As Decimal?, _
            ByVal nCreat_DT As DateTime?, _
            ByVal nCreat_BY As String, _
            ByVal nMod_DT As DateTime?, _
            ByVal nMod_BY As String, _
            ByVal nActiv_YN As String, _
            ByVal nInventory_Receive_ID As Decimal?, _
            ByVal nItem_ID As Decimal?, _
            ByVal nStyle_TX As String, _
            ByVal nSize_TX As String, _
            ByVal nMfg_ID As Decimal?, _
            ByVal nColor_ID As Decimal?, _
            ByVal nVendor_Name_TX As String, _
            ByVal nColor_Name_TX As String, _
            ByVal nItemNum As String, _
            ByVal nRef_Unit_CD As Decimal?, _
            ByVal nName_TX As String, _
            ByVal nReceived_Qty As Decimal?, _
            ByVal nPO_Qty As Decimal?, _
            ByVal nVendorPartNo As String, _
            ByVal nWarehouse_ID As Decimal?, _
            ByVal nCase_Qty_NR As Decimal?, _
            ByVal nProduct_Exp_DT As DateTime?, _
            ByVal nDiscount_DT As DateTime?, _
            ByVal nLast_Sellable_DT As DateTime?, _
            ByVal nSerial_TX As String, _
            ByVal nRef_Item_CD As String, _
            ByVal nDiscontinued_YN As String, _
            ByVal nOrder_Multiple_NR As Decimal?, _
            ByVal nSkid_NR As Decimal?, _
            ByVal nWarehouse_Item_Detail_ID As Decimal?, _
            ByVal nRef_Receive_Sts_CD As String _
            )
        ' These assignments write the backing fields directly, so they raise no notifications and
        ' trigger no Validate derivations. LoadNew is not called, and the Original values stay
        ' Nothing until AcceptChanges runs.
        Me.m_Inventory_Receive_Dtl_ID = nInventory_Receive_Dtl_ID
        Me.m_PO_Dtl_ID = nPO_Dtl_ID
        Me.m_Qty_NR = nQty_NR
        Me.m_Cost_NR = nCost_NR
        Me.m_Location_ID = nLocation_ID
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Inventory_Receive_ID = nInventory_Receive_ID
        Me.m_Item_ID = nItem_ID
        Me.m_Style_TX = nStyle_TX
        Me.m_Size_TX = nSize_TX
        Me.m_Mfg_ID = nMfg_ID
        Me.m_Color_ID = nColor_ID
        Me.m_Vendor_Name_TX = nVendor_Name_TX
        Me.m_Color_Name_TX = nColor_Name_TX
        Me.m_ItemNum = nItemNum
        Me.m_Ref_Unit_CD = nRef_Unit_CD
        Me.m_Name_TX = nName_TX
        Me.m_Received_Qty = nReceived_Qty
        Me.m_PO_Qty = nPO_Qty
        Me.m_VendorPartNo = nVendorPartNo
        Me.m_Warehouse_ID = nWarehouse_ID
        Me.m_Case_Qty_NR = nCase_Qty_NR
        Me.m_Product_Exp_DT = nProduct_Exp_DT
        Me.m_Discount_DT = nDiscount_DT
        Me.m_Last_Sellable_DT = nLast_Sellable_DT
        Me.m_Serial_TX = nSerial_TX
        Me.m_Ref_Item_CD = nRef_Item_CD
        Me.m_Discontinued_YN = nDiscontinued_YN
        Me.m_Order_Multiple_NR = nOrder_Multiple_NR
        Me.m_Skid_NR = nSkid_NR
        Me.m_Warehouse_Item_Detail_ID = nWarehouse_Item_Detail_ID
        Me.m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
    End Sub

    ''' <summary>
    ''' Declared Friend, so code elsewhere in the assembly can set it without going through the
    ''' property. CancelEdit uses it to take an uncommitted new row out of its list.
    ''' </summary>
    Friend m_ParentList As InventoryReceiveDtlCollection
    Public Property ParentList() As InventoryReceiveDtlCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As InventoryReceiveDtlCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Accept Changes
    ''' Changes the state of the object to be Old
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub AcceptChanges()
        ' Copies the current backing fields into the m_Org baseline, so afterwards every Original
        ' property equals its current property. The Case_NR cache and Serialize_YN are not part of
        ' the baseline.
        m_OrgInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
        m_OrgPO_Dtl_ID = m_PO_Dtl_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgName_TX = m_Name_TX
        m_OrgReceived_Qty = m_Received_Qty
        m_OrgPO_Qty = m_PO_Qty
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgDiscount_DT = m_Discount_DT
        m_OrgLast_Sellable_DT = m_Last_Sellable_DT
        m_OrgSerial_TX = m_Serial_TX
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgOrder_Multiple_NR = m_Order_Multiple_NR
        m_OrgSkid_NR = m_Skid_NR
        m_OrgWarehouse_Item_Detail_ID = m_Warehouse_Item_Detail_ID
        m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
        ' The base acceptance runs only after the whole baseline has been captured.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Edit snapshot written by BeginEdit and restored by CancelEdit. It is kept apart from the
    ''' m_Org baseline, so cancelling returns to the values at BeginEdit, not to the last accepted
    ''' ones.
    ''' </summary>
    Dim m_OldInventory_Receive_Dtl_ID As Decimal?
    Dim m_OldPO_Dtl_ID As Decimal?
    Dim m_OldQty_NR As Decimal?
    Dim m_OldCost_NR As Decimal?
    Dim m_OldLocation_ID As Decimal?
    Dim m_OldCreat_DT As DateTime?
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As DateTime?
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldInventory_Receive_ID As Decimal?
    Dim m_OldItem_ID As Decimal?
    Dim m_OldStyle_TX As String
    Dim m_OldSize_TX As String
    Dim m_OldMfg_ID As Decimal?
    Dim m_OldColor_ID As Decimal?
    Dim m_OldVendor_Name_TX As String
    Dim m_OldColor_Name_TX As String
    Dim m_OldItemNum As String
    Dim m_OldRef_Unit_CD As Decimal?
    Dim m_OldName_TX As String
    Dim m_OldReceived_Qty As Decimal?
    Dim m_OldPO_Qty As Decimal?
    Dim m_OldVendorPartNo As String
    Dim m_OldWarehouse_ID As Decimal?
    Dim m_OldCase_Qty_NR As Decimal?
    Dim m_OldProduct_Exp_DT As DateTime?
    Dim m_OldDiscount_DT As DateTime?
    Dim m_OldLast_Sellable_DT As DateTime?
    Dim m_OldSerial_TX As String
    Dim m_OldRef_Item_CD As String
    Dim m_OldDiscontinued_YN As String
    Dim m_OldOrder_Multiple_NR As Decimal?
    Dim m_OldSkid_NR As Decimal?
    Dim m_OldWarehouse_Item_Detail_ID As Decimal?
    Dim m_OldRef_Receive_Sts_CD As String

    ''' <summary>
    ''' Begin Edit
    ''' Sets the object to an editing mode
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when not already editing. Nested BeginEdit calls therefore
        ' keep the first snapshot, and a later CancelEdit rolls back to the earliest BeginEdit.
        If Not m_Editing Then
            Me.m_OldInventory_Receive_Dtl_ID = Me.m_Inventory_Receive_Dtl_ID
            Me.m_OldPO_Dtl_ID = Me.m_PO_Dtl_ID
            Me.m_OldQty_NR = Me.m_Qty_NR
            Me.m_OldCost_NR = Me.m_Cost_NR
            Me.m_OldLocation_ID = Me.m_Location_ID
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldInventory_Receive_ID = Me.m_Inventory_Receive_ID
            Me.m_OldItem_ID = Me.m_Item_ID
            Me.m_OldStyle_TX = Me.m_Style_TX
            Me.m_OldSize_TX = Me.m_Size_TX
            Me.m_OldMfg_ID = Me.m_Mfg_ID
            Me.m_OldColor_ID = Me.m_Color_ID
            Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
            Me.m_OldColor_Name_TX = Me.m_Color_Name_TX
            Me.m_OldItemNum = Me.m_ItemNum
            Me.m_OldRef_Unit_CD = Me.m_Ref_Unit_CD
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldReceived_Qty = Me.m_Received_Qty
            Me.m_OldPO_Qty = Me.m_PO_Qty
            Me.m_OldVendorPartNo = Me.m_VendorPartNo
            Me.m_OldWarehouse_ID = Me.m_Warehouse_ID
            Me.m_OldCase_Qty_NR = Me.m_Case_Qty_NR
            Me.m_OldProduct_Exp_DT = Me.m_Product_Exp_DT
            Me.m_OldDiscount_DT = Me.m_Discount_DT
            Me.m_OldLast_Sellable_DT = Me.m_Last_Sellable_DT
            Me.m_OldSerial_TX = Me.m_Serial_TX
            Me.m_OldRef_Item_CD = Me.m_Ref_Item_CD
            Me.m_OldDiscontinued_YN = Me.m_Discontinued_YN
            Me.m_OldOrder_Multiple_NR = Me.m_Order_Multiple_NR
            Me.m_OldSkid_NR = Me.m_Skid_NR
            Me.m_OldWarehouse_Item_Detail_ID = Me.m_Warehouse_Item_Detail_ID
            Me.m_OldRef_Receive_Sts_CD = Me.m_Ref_Receive_Sts_CD
        End If
        ' Editing is switched on whether or not a snapshot was taken.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Cancel Edit
    ''' Cancels the edits done to the object
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub CancelEdit()
        ' Restores the backing fields directly, so no change notifications are raised for the
        ' restored values. The Case_NR cache and Serialize_YN are not restored and keep whatever
        ' they held during the edit.
        If Me.m_Editing Then
            Me.m_Inventory_Receive_Dtl_ID = Me.m_OldInventory_Receive_Dtl_ID
            Me.m_PO_Dtl_ID = Me.m_OldPO_Dtl_ID
            Me.m_Qty_NR = Me.m_OldQty_NR
            Me.m_Cost_NR = Me.m_OldCost_NR
            Me.m_Location_ID = Me.m_OldLocation_ID
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Inventory_Receive_ID = Me.m_OldInventory_Receive_ID
            Me.m_Item_ID = Me.m_OldItem_ID
            Me.m_Style_TX = Me.m_OldStyle_TX
            Me.m_Size_TX = Me.m_OldSize_TX
            Me.m_Mfg_ID = Me.m_OldMfg_ID
            Me.m_Color_ID = Me.m_OldColor_ID
            Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
            Me.m_Color_Name_TX = Me.m_OldColor_Name_TX
            Me.m_ItemNum = Me.m_OldItemNum
            Me.m_Ref_Unit_CD = Me.m_OldRef_Unit_CD
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Received_Qty = Me.m_OldReceived_Qty
            Me.m_PO_Qty = Me.m_OldPO_Qty
            Me.m_VendorPartNo = Me.m_OldVendorPartNo
            Me.m_Warehouse_ID = Me.m_OldWarehouse_ID
            Me.m_Case_Qty_NR = Me.m_OldCase_Qty_NR
            Me.m_Product_Exp_DT = Me.m_OldProduct_Exp_DT
            Me.m_Discount_DT = Me.m_OldDiscount_DT
            Me.m_Last_Sellable_DT = Me.m_OldLast_Sellable_DT
            Me.m_Serial_TX = Me.m_OldSerial_TX
            Me.m_Ref_Item_CD = Me.m_OldRef_Item_CD
            Me.m_Discontinued_YN = Me.m_OldDiscontinued_YN
            Me.m_Order_Multiple_NR = Me.m_OldOrder_Multiple_NR
            Me.m_Skid_NR = Me.m_OldSkid_NR
            Me.m_Warehouse_Item_Detail_ID = Me.m_OldWarehouse_Item_Detail_ID
            Me.m_Ref_Receive_Sts_CD = Me.m_OldRef_Receive_Sts_CD
        End If
        ' This check runs even when no edit was active. A new object that has a parent list is
        ' removed from that list on any CancelEdit call.
        If m_NewObject AndAlso m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Editing ends, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Identifier linking this object to its DTO. LoadDataFromDto copies it from the DTO, GetDto
    ''' copies it back, and GetClone assigns a new one.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' DtoGUID
    ''' Property that holds the DTO 'Pointer'
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DtoGUID As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The last DTO loaded or built. GetDto replaces it on every call.
    ''' </summary>
    Dim m_Dto As dtoInventoryReceiveDtl

    ''' <summary>
    ''' Also the value behind PkId.
    ''' </summary>
    Dim m_Inventory_Receive_Dtl_ID As Decimal?
    ''' <summary>
    ''' Inventory_Receive_Dtl_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Inventory_Receive_Dtl_ID As Decimal?
        Get
            ' Returns Nothing when empty and otherwise a nullable holding the same value, which
            ' for a value type is equivalent to returning the field.
            If Not m_Inventory_Receive_Dtl_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Inventory_Receive_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            ' Stores and notifies in only three cases: Nothing becoming a value, a value becoming
            ' Nothing, or one value becoming a different value. For example 5 over 5 is ignored,
            ' while Nothing over 5 notifies. Decimal Equals compares numeric value, so 1.0 over
            ' 1.00 is also ignored.
            If Value.HasValue And Not Me.m_Inventory_Receive_Dtl_ID.HasValue Then
                Me.m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            ElseIf Me.m_Inventory_Receive_Dtl_ID.HasValue And Not Value.HasValue Then
                Me.m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            ElseIf Value.HasValue AndAlso Me.m_Inventory_Receive_Dtl_ID.HasValue AndAlso Value.Equals(m_Inventory_Receive_Dtl_ID) = False Then
                Me.m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setter with the same change-only rule as Inventory_Receive_Dtl_ID; assigning an equal value
    ''' neither stores nor notifies.
    ''' </summary>
    Dim m_PO_Dtl_ID As Decimal?
    ''' <summary>
    ''' PO_Dtl_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PO_Dtl_ID As Decimal?
        Get
            If Not m_PO_Dtl_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_PO_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_PO_Dtl_ID.HasValue Then
                Me.m_PO_Dtl_ID = Value
                NotifyPropertyChanged("PO_Dtl_ID")
            ElseIf Me.m_PO_Dtl_ID.HasValue And Not Value.HasValue Then
                Me.m_PO_Dtl_ID = Value
                NotifyPropertyChanged("PO_Dtl_ID")
            ElseIf Value.HasValue AndAlso Me.m_PO_Dtl_ID.HasValue AndAlso Value.Equals(m_PO_Dtl_ID) = False Then
                Me.m_PO_Dtl_ID = Value
                NotifyPropertyChanged("PO_Dtl_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unit quantity. It is read by AvailableQty (only when positive), ExtCost and the lazy Case_NR
    ''' derivation. Validate overwrites it when the case fields change and converts it to cases when
    ''' Validate is called with its own name.
    ''' </summary>
    Dim m_Qty_NR As Decimal?
    ''' <summary>
    ''' Qty_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Qty_NR As Decimal?
        Get
            If Not m_Qty_NR.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Qty_NR.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Qty_NR.HasValue Then
                Me.m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Me.m_Qty_NR.HasValue And Not Value.HasValue Then
                Me.m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value.HasValue AndAlso Me.m_Qty_NR.HasValue AndAlso Value.Equals(m_Qty_NR) = False Then
                Me.m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unit cost. It is written by the Case_Cost_NR setter and by Validate, and read by ExtCost and
    ''' the Case_Cost_NR getter.
    ''' </summary>
    Dim m_Cost_NR As Decimal?
    ''' <summary>
    ''' Cost_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Cost_NR As Decimal?
        Get
            If Not m_Cost_NR.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Cost_NR.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Cost_NR.HasValue Then
                Me.m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Me.m_Cost_NR.HasValue And Not Value.HasValue Then
                Me.m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue AndAlso Me.m_Cost_NR.HasValue AndAlso Value.Equals(m_Cost_NR) = False Then
                Me.m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The field that Validate registers as required.
    ''' </summary>
    Dim m_Location_ID As Decimal?
    ''' <summary>
    ''' Location_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Location_ID As Decimal?
        Get
            If Not m_Location_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Location_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Location_ID.HasValue Then
                Me.m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf Me.m_Location_ID.HasValue And Not Value.HasValue Then
                Me.m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf Value.HasValue AndAlso Me.m_Location_ID.HasValue AndAlso Value.Equals(m_Location_ID) = False Then
                Me.m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates use the same change-only setter; Equals compares the full date and time, so a change
    ''' in the time of day alone still notifies.
    ''' </summary>
    Dim m_Creat_DT As DateTime?
    ''' <summary>
    ''' Creat_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Creat_DT As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return New DateTime?
            End If
            Return New DateTime?(Me.m_Creat_DT.Value)
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Value.Equals(m_Creat_DT) = False Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns treat Nothing and "" alike. Assigning "" over Nothing, or Nothing over "",
    ''' matches no branch and leaves the old value in place with no notification. Equals is
    ''' case-sensitive, so "abc" over "ABC" stores and notifies.
    ''' </summary>
    Dim m_Creat_BY As String
    ''' <summary>
    ''' Creat_BY
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Value.Equals(m_Creat_BY) = False Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only date setter as Creat_DT.
    ''' </summary>
    Dim m_Mod_DT As DateTime?
    ''' <summary>
    ''' Mod_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Mod_DT As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return New DateTime?
            End If
            Return New DateTime?(Me.m_Mod_DT.Value)
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not Value.HasValue Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Value.Equals(m_Mod_DT) = False Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY, where Nothing and "" count as equal.
    ''' </summary>
    Dim m_Mod_BY As String
    ''' <summary>
    ''' Mod_BY
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Value.Equals(m_Mod_BY) = False Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set to "Y" by LoadDefaults. Because the comparison is case-sensitive, "y" over "Y" counts as
    ''' a change.
    ''' </summary>
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Activ_YN
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Value.Equals(m_Activ_YN) = False Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Inventory_Receive_ID As Decimal?
    ''' <summary>
    ''' Inventory_Receive_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Inventory_Receive_ID As Decimal?
        Get
            If Not m_Inventory_Receive_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Inventory_Receive_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Inventory_Receive_ID.HasValue Then
                Me.m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Me.m_Inventory_Receive_ID.HasValue And Not Value.HasValue Then
                Me.m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Value.HasValue AndAlso Me.m_Inventory_Receive_ID.HasValue AndAlso Value.Equals(m_Inventory_Receive_ID) = False Then
                Me.m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Item_ID As Decimal?
    ''' <summary>
    ''' Item_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Item_ID As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Item_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Item_ID.HasValue Then
                Me.m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Me.m_Item_ID.HasValue And Not Value.HasValue Then
                Me.m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso Value.Equals(m_Item_ID) = False Then
                Me.m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Style_TX As String
    ''' <summary>
    ''' Style_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Style_TX As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Style_TX) Then
                Me.m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Style_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Style_TX) AndAlso Value.Equals(m_Style_TX) = False Then
                Me.m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Size_TX As String
    ''' <summary>
    ''' Size_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Size_TX As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Size_TX) Then
                Me.m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Size_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Size_TX) AndAlso Value.Equals(m_Size_TX) = False Then
                Me.m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Mfg_ID As Decimal?
    ''' <summary>
    ''' Mfg_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Mfg_ID As Decimal?
        Get
            If Not m_Mfg_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Mfg_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Mfg_ID.HasValue Then
                Me.m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Me.m_Mfg_ID.HasValue And Not Value.HasValue Then
                Me.m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue AndAlso Me.m_Mfg_ID.HasValue AndAlso Value.Equals(m_Mfg_ID) = False Then
                Me.m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Color_ID As Decimal?
    ''' <summary>
    ''' Color_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Color_ID As Decimal?
        Get
            If Not m_Color_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Color_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Color_ID.HasValue Then
                Me.m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Me.m_Color_ID.HasValue And Not Value.HasValue Then
                Me.m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue AndAlso Me.m_Color_ID.HasValue AndAlso Value.Equals(m_Color_ID) = False Then
                Me.m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Vendor_Name_TX As String
    ''' <summary>
    ''' Vendor_Name_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Vendor_Name_TX As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Vendor_Name_TX) Then
                Me.m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) AndAlso Value.Equals(m_Vendor_Name_TX) = False Then
                Me.m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Color_Name_TX As String
    ''' <summary>
    ''' Color_Name_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Color_Name_TX As String
        Get
            Return Me.m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Color_Name_TX) Then
                Me.m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Color_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Color_Name_TX) AndAlso Value.Equals(m_Color_Name_TX) = False Then
                Me.m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_ItemNum As String
    ''' <summary>
    ''' ItemNum
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ItemNum As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_ItemNum) Then
                Me.m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Me.m_ItemNum) And String.IsNullOrEmpty(Value) Then
                Me.m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_ItemNum) AndAlso Value.Equals(m_ItemNum) = False Then
                Me.m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Ref_Unit_CD As Decimal?
    ''' <summary>
    ''' Ref_Unit_CD
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Ref_Unit_CD As Decimal?
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Ref_Unit_CD.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Ref_Unit_CD.HasValue Then
                Me.m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Me.m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
                Me.m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue AndAlso Me.m_Ref_Unit_CD.HasValue AndAlso Value.Equals(m_Ref_Unit_CD) = False Then
                Me.m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Name_TX As String
    ''' <summary>
    ''' Name_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Name_TX As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Value.Equals(m_Name_TX) = False Then
                Me.m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Subtracted in AvailableQty only when present and greater than zero.
    ''' </summary>
    Dim m_Received_Qty As Decimal?
    ''' <summary>
    ''' Received_Qty
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Received_Qty As Decimal?
        Get
            If Not m_Received_Qty.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Received_Qty.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Received_Qty.HasValue Then
                Me.m_Received_Qty = Value
                NotifyPropertyChanged("Received_Qty")
            ElseIf Me.m_Received_Qty.HasValue And Not Value.HasValue Then
                Me.m_Received_Qty = Value
                NotifyPropertyChanged("Received_Qty")
            ElseIf Value.HasValue AndAlso Me.m_Received_Qty.HasValue AndAlso Value.Equals(m_Received_Qty) = False Then
                Me.m_Received_Qty = Value
                NotifyPropertyChanged("Received_Qty")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Starting amount for AvailableQty, treated as 0 when Nothing.
    ''' </summary>
    Dim m_PO_Qty As Decimal?
    ''' <summary>
    ''' PO_Qty
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PO_Qty As Decimal?
        Get
            If Not m_PO_Qty.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_PO_Qty.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_PO_Qty.HasValue Then
                Me.m_PO_Qty = Value
                NotifyPropertyChanged("PO_Qty")
            ElseIf Me.m_PO_Qty.HasValue And Not Value.HasValue Then
                Me.m_PO_Qty = Value
                NotifyPropertyChanged("PO_Qty")
            ElseIf Value.HasValue AndAlso Me.m_PO_Qty.HasValue AndAlso Value.Equals(m_PO_Qty) = False Then
                Me.m_PO_Qty = Value
                NotifyPropertyChanged("PO_Qty")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_VendorPartNo As String
    ''' <summary>
    ''' VendorPartNo
    ''' </summary>
    ''' <remarks></remarks>
    Public Property VendorPartNo As String
        Get
            Return Me.m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_VendorPartNo) Then
                Me.m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(Me.m_VendorPartNo) And String.IsNullOrEmpty(Value) Then
                Me.m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_VendorPartNo) AndAlso Value.Equals(m_VendorPartNo) = False Then
                Me.m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Warehouse_ID As Decimal?
    ''' <summary>
    ''' Warehouse_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Warehouse_ID As Decimal?
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Warehouse_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Warehouse_ID.HasValue Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Me.m_Warehouse_ID.HasValue And Not Value.HasValue Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue AndAlso Me.m_Warehouse_ID.HasValue AndAlso Value.Equals(m_Warehouse_ID) = False Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Divisor for Case_Cost_NR, Case_NR and the Validate conversions, where a zero or missing
    ''' value blocks each division. The setter itself derives nothing; Validate does that when it
    ''' receives this name.
    ''' </summary>
    Dim m_Case_Qty_NR As Decimal?
    ''' <summary>
    ''' Case_Qty_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Case_Qty_NR As Decimal?
        Get
            If Not m_Case_Qty_NR.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Case_Qty_NR.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Case_Qty_NR.HasValue Then
                Me.m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf Me.m_Case_Qty_NR.HasValue And Not Value.HasValue Then
                Me.m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf Value.HasValue AndAlso Me.m_Case_Qty_NR.HasValue AndAlso Value.Equals(m_Case_Qty_NR) = False Then
                Me.m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only date setter as Creat_DT.
    ''' </summary>
    Dim m_Product_Exp_DT As DateTime?
    ''' <summary>
    ''' Product_Exp_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Product_Exp_DT As DateTime?
        Get
            If Not m_Product_Exp_DT.HasValue Then
                Return New DateTime?
            End If
            Return New DateTime?(Me.m_Product_Exp_DT.Value)
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not Me.m_Product_Exp_DT.HasValue Then
                Me.m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf Me.m_Product_Exp_DT.HasValue And Not Value.HasValue Then
                Me.m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf Value.HasValue AndAlso Me.m_Product_Exp_DT.HasValue AndAlso Value.Equals(m_Product_Exp_DT) = False Then
                Me.m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only date setter as Creat_DT.
    ''' </summary>
    Dim m_Discount_DT As DateTime?
    ''' <summary>
    ''' Discount_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Discount_DT As DateTime?
        Get
            If Not m_Discount_DT.HasValue Then
                Return New DateTime?
            End If
            Return New DateTime?(Me.m_Discount_DT.Value)
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not Me.m_Discount_DT.HasValue Then
                Me.m_Discount_DT = Value
                NotifyPropertyChanged("Discount_DT")
            ElseIf Me.m_Discount_DT.HasValue And Not Value.HasValue Then
                Me.m_Discount_DT = Value
                NotifyPropertyChanged("Discount_DT")
            ElseIf Value.HasValue AndAlso Me.m_Discount_DT.HasValue AndAlso Value.Equals(m_Discount_DT) = False Then
                Me.m_Discount_DT = Value
                NotifyPropertyChanged("Discount_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only date setter as Creat_DT.
    ''' </summary>
    Dim m_Last_Sellable_DT As DateTime?
    ''' <summary>
    ''' Last_Sellable_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Last_Sellable_DT As DateTime?
        Get
            If Not m_Last_Sellable_DT.HasValue Then
                Return New DateTime?
            End If
            Return New DateTime?(Me.m_Last_Sellable_DT.Value)
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not Me.m_Last_Sellable_DT.HasValue Then
                Me.m_Last_Sellable_DT = Value
                NotifyPropertyChanged("Last_Sellable_DT")
            ElseIf Me.m_Last_Sellable_DT.HasValue And Not Value.HasValue Then
                Me.m_Last_Sellable_DT = Value
                NotifyPropertyChanged("Last_Sellable_DT")
            ElseIf Value.HasValue AndAlso Me.m_Last_Sellable_DT.HasValue AndAlso Value.Equals(m_Last_Sellable_DT) = False Then
                Me.m_Last_Sellable_DT = Value
                NotifyPropertyChanged("Last_Sellable_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Serial_TX As String
    ''' <summary>
    ''' Serial_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Serial_TX As String
        Get
            Return Me.m_Serial_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Serial_TX) Then
                Me.m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Serial_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Serial_TX) AndAlso Value.Equals(m_Serial_TX) = False Then
                Me.m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Ref_Item_CD As String
    ''' <summary>
    ''' Ref_Item_CD
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Ref_Item_CD As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Item_CD) Then
                Me.m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                Me.m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Item_CD) AndAlso Value.Equals(m_Ref_Item_CD) = False Then
                Me.m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Discontinued_YN As String
    ''' <summary>
    ''' Discontinued_YN
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Discontinued_YN As String
        Get
            Return Me.m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Discontinued_YN) Then
                Me.m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Discontinued_YN) AndAlso Value.Equals(m_Discontinued_YN) = False Then
                Me.m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Order_Multiple_NR As Decimal?
    ''' <summary>
    ''' Order_Multiple_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Order_Multiple_NR As Decimal?
        Get
            If Not m_Order_Multiple_NR.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Order_Multiple_NR.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Order_Multiple_NR.HasValue Then
                Me.m_Order_Multiple_NR = Value
                NotifyPropertyChanged("Order_Multiple_NR")
            ElseIf Me.m_Order_Multiple_NR.HasValue And Not Value.HasValue Then
                Me.m_Order_Multiple_NR = Value
                NotifyPropertyChanged("Order_Multiple_NR")
            ElseIf Value.HasValue AndAlso Me.m_Order_Multiple_NR.HasValue AndAlso Value.Equals(m_Order_Multiple_NR) = False Then
                Me.m_Order_Multiple_NR = Value
                NotifyPropertyChanged("Order_Multiple_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Skid_NR As Decimal?
    ''' <summary>
    ''' Skid_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Skid_NR As Decimal?
        Get
            If Not m_Skid_NR.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Skid_NR.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Skid_NR.HasValue Then
                Me.m_Skid_NR = Value
                NotifyPropertyChanged("Skid_NR")
            ElseIf Me.m_Skid_NR.HasValue And Not Value.HasValue Then
                Me.m_Skid_NR = Value
                NotifyPropertyChanged("Skid_NR")
            ElseIf Value.HasValue AndAlso Me.m_Skid_NR.HasValue AndAlso Value.Equals(m_Skid_NR) = False Then
                Me.m_Skid_NR = Value
                NotifyPropertyChanged("Skid_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only nullable setter as Inventory_Receive_Dtl_ID.
    ''' </summary>
    Dim m_Warehouse_Item_Detail_ID As Decimal?
    ''' <summary>
    ''' Warehouse_Item_Detail_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Warehouse_Item_Detail_ID As Decimal?
        Get
            If Not m_Warehouse_Item_Detail_ID.HasValue Then
                Return New Decimal?
            End If
            Return New Decimal?(Me.m_Warehouse_Item_Detail_ID.Value)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Warehouse_Item_Detail_ID.HasValue Then
                Me.m_Warehouse_Item_Detail_ID = Value
                NotifyPropertyChanged("Warehouse_Item_Detail_ID")
            ElseIf Me.m_Warehouse_Item_Detail_ID.HasValue And Not Value.HasValue Then
                Me.m_Warehouse_Item_Detail_ID = Value
                NotifyPropertyChanged("Warehouse_Item_Detail_ID")
            ElseIf Value.HasValue AndAlso Me.m_Warehouse_Item_Detail_ID.HasValue AndAlso Value.Equals(m_Warehouse_Item_Detail_ID) = False Then
                Me.m_Warehouse_Item_Detail_ID = Value
                NotifyPropertyChanged("Warehouse_Item_Detail_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Creat_BY.
    ''' </summary>
    Dim m_Ref_Receive_Sts_CD As String
    ''' <summary>
    ''' Ref_Receive_Sts_CD
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Ref_Receive_Sts_CD As String
        Get
            Return Me.m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Receive_Sts_CD) Then
                Me.m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Receive_Sts_CD) And String.IsNullOrEmpty(Value) Then
                Me.m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Receive_Sts_CD) AndAlso Value.Equals(m_Ref_Receive_Sts_CD) = False Then
                Me.m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            End If
        End Set
    End Property

    'ORIGINAL VALUE PROPERTIES
    Private m_OrgInventory_Receive_Dtl_ID As Decimal?
    ''' <summary>
    ''' Like the rest of this block, written only by AcceptChanges; nothing else assigns to it.
    ''' </summary>
    Private m_OrgPO_Dtl_ID As Decimal?
    Private m_OrgQty_NR As Decimal?
    Private m_OrgCost_NR As Decimal?
    Private m_OrgLocation_ID As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgInventory_Receive_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgMfg_ID As Decimal?
    Private m_OrgColor_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgItemNum As String
    Private m_OrgRef_Unit_CD As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgReceived_Qty As Decimal?
    Private m_OrgPO_Qty As Decimal?
    Private m_OrgVendorPartNo As String
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgCase_Qty_NR As Decimal?
    Private m_OrgProduct_Exp_DT As DateTime?
    Private m_OrgDiscount_DT As DateTime?
    Private m_OrgLast_Sellable_DT As DateTime?
    Private m_OrgSerial_TX As String
    Private m_OrgRef_Item_CD As String
    Private m_OrgDiscontinued_YN As String
    Private m_OrgOrder_Multiple_NR As Decimal?
    Private m_OrgSkid_NR As Decimal?
    Private m_OrgWarehouse_Item_Detail_ID As Decimal?
    Private m_OrgRef_Receive_Sts_CD As String

    '*****************************************
    ' ORIGINAL VALUE READ-ONLY PROPERTIES
    '*****************************************
    ''' <summary>
    ''' OriginalInventory_Receive_Dtl_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalInventory_Receive_Dtl_ID As Decimal?
        Get
            ' Each Original property returns the baseline captured by the last AcceptChanges. It
            ' is Nothing for an object that was never accepted, such as one built by the
            ' parameterized constructor or loaded with Accept set to False.
            Return Me.m_OrgInventory_Receive_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalPO_Dtl_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalPO_Dtl_ID As Decimal?
        Get
            Return Me.m_OrgPO_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalQty_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalQty_NR As Decimal?
        Get
            ' Comparing this with Qty_NR shows whether the quantity moved since the last
            ' acceptance; a derivation in Validate also counts as a move.
            Return Me.m_OrgQty_NR
        End Get
    End Property

    ''' <summary>
    ''' OriginalCost_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalCost_NR As Decimal?
        Get
            ' Comparing this with Cost_NR reveals unit-cost changes, including those made through
            ' the Case_Cost_NR setter.
            Return Me.m_OrgCost_NR
        End Get
    End Property

    ''' <summary>
    ''' OriginalLocation_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalLocation_ID As Decimal?
        Get
            Return Me.m_OrgLocation_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalCreat_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    ''' <summary>
    ''' OriginalCreat_BY
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    ''' <summary>
    ''' OriginalMod_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    ''' <summary>
    ''' OriginalMod_BY
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    ''' <summary>
    ''' OriginalActiv_YN
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' OriginalInventory_Receive_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalInventory_Receive_ID As Decimal?
        Get
            Return Me.m_OrgInventory_Receive_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalItem_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalStyle_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalStyle_TX As String
        Get
            Return Me.m_OrgStyle_TX
        End Get
    End Property

    ''' <summary>
    ''' OriginalSize_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalSize_TX As String
        Get
            Return Me.m_OrgSize_TX
        End Get
    End Property

    ''' <summary>
    ''' OriginalMfg_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalMfg_ID As Decimal?
        Get
            Return Me.m_OrgMfg_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalColor_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalColor_ID As Decimal?
        Get
            Return Me.m_OrgColor_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalVendor_Name_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return Me.m_OrgVendor_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' OriginalColor_Name_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalColor_Name_TX As String
        Get
            Return Me.m_OrgColor_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' OriginalItemNum
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalItemNum As String
        Get
            Return Me.m_OrgItemNum
        End Get
    End Property

    ''' <summary>
    ''' OriginalRef_Unit_CD
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalRef_Unit_CD As Decimal?
        Get
            Return Me.m_OrgRef_Unit_CD
        End Get
    End Property

    ''' <summary>
    ''' OriginalName_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    ''' <summary>
    ''' OriginalReceived_Qty
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalReceived_Qty As Decimal?
        Get
            Return Me.m_OrgReceived_Qty
        End Get
    End Property

    ''' <summary>
    ''' OriginalPO_Qty
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalPO_Qty As Decimal?
        Get
            Return Me.m_OrgPO_Qty
        End Get
    End Property

    ''' <summary>
    ''' OriginalVendorPartNo
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalVendorPartNo As String
        Get
            Return Me.m_OrgVendorPartNo
        End Get
    End Property

    ''' <summary>
    ''' OriginalWarehouse_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalWarehouse_ID As Decimal?
        Get
            Return Me.m_OrgWarehouse_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalCase_Qty_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalCase_Qty_NR As Decimal?
        Get
            ' The accepted case size; the Case_NR cache has no original counterpart.
            Return Me.m_OrgCase_Qty_NR
        End Get
    End Property

    ''' <summary>
    ''' OriginalProduct_Exp_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalProduct_Exp_DT As DateTime?
        Get
            Return Me.m_OrgProduct_Exp_DT
        End Get
    End Property

    ''' <summary>
    ''' OriginalDiscount_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalDiscount_DT As DateTime?
        Get
            Return Me.m_OrgDiscount_DT
        End Get
    End Property

    ''' <summary>
    ''' OriginalLast_Sellable_DT
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalLast_Sellable_DT As DateTime?
        Get
            Return Me.m_OrgLast_Sellable_DT
        End Get
    End Property

    ''' <summary>
    ''' OriginalSerial_TX
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalSerial_TX As String
        Get
            Return Me.m_OrgSerial_TX
        End Get
    End Property

    ''' <summary>
    ''' OriginalRef_Item_CD
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalRef_Item_CD As String
        Get
            Return Me.m_OrgRef_Item_CD
        End Get
    End Property

    ''' <summary>
    ''' OriginalDiscontinued_YN
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalDiscontinued_YN As String
        Get
            Return Me.m_OrgDiscontinued_YN
        End Get
    End Property

    ''' <summary>
    ''' OriginalOrder_Multiple_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalOrder_Multiple_NR As Decimal?
        Get
            Return Me.m_OrgOrder_Multiple_NR
        End Get
    End Property

    ''' <summary>
    ''' OriginalSkid_NR
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalSkid_NR As Decimal?
        Get
            Return Me.m_OrgSkid_NR
        End Get
    End Property

    ''' <summary>
    ''' OriginalWarehouse_Item_Detail_ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalWarehouse_Item_Detail_ID As Decimal?
        Get
            Return Me.m_OrgWarehouse_Item_Detail_ID
        End Get
    End Property

    ''' <summary>
    ''' OriginalRef_Receive_Sts_CD
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalRef_Receive_Sts_CD As String
        Get
            ' Last baseline value; after AcceptChanges it matches Ref_Receive_Sts_CD.
            Return Me.m_OrgRef_Receive_Sts_CD
        End Get
    End Property

    ''' <summary>
    ''' Returns Inventory_Receive_Dtl_ID boxed as Object, which is Nothing when the key has no
    ''' value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Inventory_Receive_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryReceiveDtl)
        ' Default Boolean to true
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryReceiveDtl, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket the assignments and must stay paired. In between,
        ' values go through the normal property setters, with their change-only rules.
        StartDataLoad()
        Me.m_Dto = dto
        ' dto must not be Nothing; reading its first member throws, and by that point
        ' StartDataLoad has already run.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Because the setters are used, a DTO string of "" does not replace a stored Nothing, and
        ' the reverse also holds. Case_NR is not loaded, so any previously cached case count is
        ' kept.
        Me.Inventory_Receive_Dtl_ID = dto.Inventory_Receive_Dtl_ID             'Decimal
        Me.PO_Dtl_ID = dto.PO_Dtl_ID                                           'Decimal
        Me.Qty_NR = dto.Qty_NR                                                 'Decimal
        Me.Cost_NR = dto.Cost_NR                                               'Decimal
        Me.Location_ID = dto.Location_ID                                       'Decimal
        Me.Creat_DT = dto.Creat_DT                                             'DateTime
        Me.Creat_BY = dto.Creat_BY                                             'String
        Me.Mod_DT = dto.Mod_DT                                                 'DateTime
        Me.Mod_BY = dto.Mod_BY                                                 'String
        Me.Activ_YN = dto.Activ_YN                                             'String
        Me.Inventory_Receive_ID = dto.Inventory_Receive_ID                     'Decimal
        Me.Item_ID = dto.Item_ID                                               'Decimal
        Me.Style_TX = dto.Style_TX                                             'String
        Me.Size_TX = dto.Size_TX                                               'String
        Me.Mfg_ID = dto.Mfg_ID                                                 'Decimal
        Me.Color_ID = dto.Color_ID                                             'Decimal
        Me.Vendor_Name_TX = dto.Vendor_Name_TX                                 'String
        Me.Color_Name_TX = dto.Color_Name_TX                                   'String
        Me.ItemNum = dto.ItemNum                                               'String
        Me.Ref_Unit_CD = dto.Ref_Unit_CD                                       'Decimal
        Me.Name_TX = dto.Name_TX                                               'String
        Me.Received_Qty = dto.Received_Qty                                     'Decimal
        Me.PO_Qty = dto.PO_Qty                                                 'Decimal
        Me.VendorPartNo = dto.VendorPartNo                                     'String
        Me.Warehouse_ID = dto.Warehouse_ID                                     'Decimal
        Me.Case_Qty_NR = dto.Case_Qty_NR                                       'Decimal
        Me.Product_Exp_DT = dto.Product_Exp_DT                                 'DateTime
        Me.Discount_DT = dto.Discount_DT                                       'DateTime
        Me.Last_Sellable_DT = dto.Last_Sellable_DT                             'DateTime
        Me.Serial_TX = dto.Serial_TX                                           'String
        Me.Ref_Item_CD = dto.Ref_Item_CD                                       'String
        Me.Discontinued_YN = dto.Discontinued_YN                               'String
        Me.Order_Multiple_NR = dto.Order_Multiple_NR                           'Decimal
        Me.Skid_NR = dto.Skid_NR                                               'Decimal
        Me.Warehouse_Item_Detail_ID = dto.Warehouse_Item_Detail_ID             'Decimal
        Me.Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD                         'String
        ' The load phase closes before acceptance, so the baseline is taken from fully loaded
        ' values.
        EndDataLoad()
        ' With Accept set to False, the Original values keep the previous baseline, which is
        ' Nothing for a never-accepted object.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child DTOs are loaded after acceptance, whatever the value of Accept.
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoInventoryReceiveDtl
        ' A new DTO is created on each call, so a DTO returned earlier is not changed by later
        ' edits or later calls.
        m_Dto = New dtoInventoryReceiveDtl
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted row reports only IsInserted, never HasChanges,
        ' and an unchanged row sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters. Case_NR, Case_Cost_NR, ExtCost, AvailableQty and
        ' Serialize_YN are not written; the derived ones can be recomputed from the copied fields.
        m_Dto.Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID             'Decimal
        m_Dto.PO_Dtl_ID = PO_Dtl_ID                                           'Decimal
        m_Dto.Qty_NR = Qty_NR                                                 'Decimal
        m_Dto.Cost_NR = Cost_NR                                               'Decimal
        m_Dto.Location_ID = Location_ID                                       'Decimal
        m_Dto.Creat_DT = Creat_DT                                             'DateTime
        m_Dto.Creat_BY = Creat_BY                                             'String
        m_Dto.Mod_DT = Mod_DT                                                 'DateTime
        m_Dto.Mod_BY = Mod_BY                                                 'String
        m_Dto.Activ_YN = Activ_YN                                             'String
        m_Dto.Inventory_Receive_ID = Inventory_Receive_ID                     'Decimal
        m_Dto.Item_ID = Item_ID                                               'Decimal
        m_Dto.Style_TX = Style_TX                                             'String
        m_Dto.Size_TX = Size_TX                                               'String
        m_Dto.Mfg_ID = Mfg_ID                                                 'Decimal
        m_Dto.Color_ID = Color_ID                                             'Decimal
        m_Dto.Vendor_Name_TX = Vendor_Name_TX                                 'String
        m_Dto.Color_Name_TX = Color_Name_TX                                   'String
        m_Dto.ItemNum = ItemNum                                               'String
        m_Dto.Ref_Unit_CD = Ref_Unit_CD                                       'Decimal
        m_Dto.Name_TX = Name_TX                                               'String
        m_Dto.Received_Qty = Received_Qty                                     'Decimal
        m_Dto.PO_Qty = PO_Qty                                                 'Decimal
        m_Dto.VendorPartNo = VendorPartNo                                     'String
        m_Dto.Warehouse_ID = Warehouse_ID                                     'Decimal
        m_Dto.Case_Qty_NR = Case_Qty_NR                                       'Decimal
        m_Dto.Product_Exp_DT = Product_Exp_DT                                 'DateTime
        m_Dto.Discount_DT = Discount_DT                                       'DateTime
        m_Dto.Last_Sellable_DT = Last_Sellable_DT                             'DateTime
        m_Dto.Serial_TX = Serial_TX                                           'String
        m_Dto.Ref_Item_CD = Ref_Item_CD                                       'String
        m_Dto.Discontinued_YN = Discontinued_YN                               'String
        m_Dto.Order_Multiple_NR = Order_Multiple_NR                           'Decimal
        m_Dto.Skid_NR = Skid_NR                                               'Decimal
        m_Dto.Warehouse_Item_Detail_ID = Warehouse_Item_Detail_ID             'Decimal
        m_Dto.Ref_Receive_Sts_CD = Ref_Receive_Sts_CD                         'String

        ' Runs after m_Dto already points at the new instance, so any use of m_Dto inside it
        ' refers to this DTO.
        Me.GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Builds the copy with the parameterless constructor and then sets properties through their
    ''' setters, so each differing value raises a notification on the clone. The clone gets a new
    ''' DtoGUID but keeps the same Inventory_Receive_Dtl_ID. IsDeleted, ParentList, the Original
    ''' values, the Case_NR cache and Serialize_YN are not copied.
    ''' </summary>
    Public Function GetClone() As InventoryReceiveDtl
        Return New InventoryReceiveDtl() With _
        {.DtoGUID = Guid.NewGuid, _
        .Inventory_Receive_Dtl_ID = Me.Inventory_Receive_Dtl_ID, _
        .PO_Dtl_ID = Me.PO_Dtl_ID, _
        .Qty_NR = Me.Qty_NR, _
        .Cost_NR = Me.Cost_NR, _
        .Location_ID = Me.Location_ID, _
        .Creat_DT = Me.Creat_DT, _
        .Creat_BY = Me.Creat_BY, _
        .Mod_DT = Me.Mod_DT, _
        .Mod_BY = Me.Mod_BY, _
        .Activ_YN = Me.Activ_YN, _
        .Inventory_Receive_ID = Me.Inventory_Receive_ID, _
        .Item_ID = Me.Item_ID, _
        .Style_TX = Me.Style_TX, _
        .Size_TX = Me.Size_TX, _
        .Mfg_ID = Me.Mfg_ID, _
        .Color_ID = Me.Color_ID, _
        .Vendor_Name_TX = Me.Vendor_Name_TX, _
        .Color_Name_TX = Me.Color_Name_TX, _
        .ItemNum = Me.ItemNum, _
        .Ref_Unit_CD = Me.Ref_Unit_CD, _
        .Name_TX = Me.Name_TX, _
        .Received_Qty = Me.Received_Qty, _
        .PO_Qty = Me.PO_Qty, _
        .VendorPartNo = Me.VendorPartNo, _
        .Warehouse_ID = Me.Warehouse_ID, _
        .Case_Qty_NR = Me.Case_Qty_NR, _
        .Product_Exp_DT = Me.Product_Exp_DT, _
        .Discount_DT = Me.Discount_DT, _
        .Last_Sellable_DT = Me.Last_Sellable_DT, _
        .Serial_TX = Me.Serial_TX, _
        .Ref_Item_CD = Me.Ref_Item_CD, _
        .Discontinued_YN = Me.Discontinued_YN, _
        .Order_Multiple_NR = Me.Order_Multiple_NR, _
        .Skid_NR = Me.Skid_NR, _
        .Warehouse_Item_Detail_ID = Me.Warehouse_Item_Detail_ID, _
        .Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD}
    End Function

End Class
