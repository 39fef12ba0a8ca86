' Holds one inventory row for an item at a warehouse as an editable business object, with 28
' persisted values kept in three parallel sets of fields: the current values behind the public
' properties, an edit snapshot that BeginEdit takes and CancelEdit restores, and an accepted
' snapshot that AcceptChanges takes and the Original properties expose. Data arrives from a
' dtoV_Inventory through LoadDataFromDto. That method routes every value through the property
' setters between StartDataLoad and EndDataLoad and then, by default, accepts the result. GetDto
' goes the other way, building a fresh dto from the current values plus insert, change and delete
' flags. Three read-only properties turn the on-hand, committed and on-order quantities into case
' counts, using Case_Qty_NR as the divisor.
Imports System
Imports GalriVik
Imports System.Data.SqlClient
Imports PosCommon

''' <summary>
''' Relies on members inherited from BaseBizDataObject, among them the m_Editing and m_NewObject
''' flags, NotifyPropertyChanged, the StartDataLoad and EndDataLoad pair and the child dto hooks;
''' changes to the edit or load sequence here should keep the call order used by LoadDataFromDto,
''' GetDto and CancelEdit.
''' </summary>
Public Class V_Inventory
    Inherits BaseBizDataObject

    '----------------------
    ' Constructors
    '----------------------
    ' This default constructor is required if other constructors are defined.
    Sub New()
        ' In this class only the parameterless constructor calls the inherited LoadNew; the
        ' field-by-field constructor below does not, so objects built that way skip whatever
        ' LoadNew prepares.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Takes one argument per persisted field, in the same order as the field declarations. It does
    ''' not assign DtoGUID, the parent list or either snapshot set, and a CancelEdit with no
    ''' BeginEdit before it restores nothing.
    ''' </summary>
    Public Sub New(ByVal nWarehouse_ID As System.Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nWarehouseActiv_YN As String, ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nInventory As System.Nullable(Of Decimal), ByVal nInvoice_Qty As System.Nullable(Of Decimal), ByVal nOrder_Qty As System.Nullable(Of Decimal), ByVal nShip_DT As System.Nullable(Of Date), ByVal nProduct_Exp_DT As System.Nullable(Of Date), ByVal nAvgCost As System.Nullable(Of Decimal), ByVal nCurrent_Min_Qty As System.Nullable(Of Decimal), ByVal nCurrent_Max_Qty As System.Nullable(Of Decimal), ByVal nCurrent_Min_Order_Qty_NR As System.Nullable(Of Decimal), ByVal nCurrent_Order_Multiplier_NR As System.Nullable(Of Decimal), ByVal nMin_Max_ID As System.Nullable(Of Decimal), ByVal nActiv_YN As String, ByVal nCreat_BY As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nStart_DT As System.Nullable(Of Date), ByVal nEnd_DT As System.Nullable(Of Date), ByVal nLast_Cost As System.Nullable(Of Decimal), ByVal nPsuedo_Min_Max_ID As String, ByVal nWarehouse_Item_Detail_ID As System.Nullable(Of Decimal), ByVal nSkid_NR As System.Nullable(Of Decimal), ByVal nPrimary_Warehouse_YN As String, ByVal nCase_Qty_NR As System.Nullable(Of Decimal))
        ' Writes go to the backing fields rather than through the property setters, so
        ' constructing raises no NotifyPropertyChanged call for any of the 28 values.
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_WarehouseActiv_YN = nWarehouseActiv_YN
        m_Item_ID = nItem_ID
        m_Inventory = nInventory
        m_Invoice_Qty = nInvoice_Qty
        m_Order_Qty = nOrder_Qty
        m_Ship_DT = nShip_DT
        m_Product_Exp_DT = nProduct_Exp_DT
        m_AvgCost = nAvgCost
        m_Current_Min_Qty = nCurrent_Min_Qty
        m_Current_Max_Qty = nCurrent_Max_Qty
        m_Current_Min_Order_Qty_NR = nCurrent_Min_Order_Qty_NR
        m_Current_Order_Multiplier_NR = nCurrent_Order_Multiplier_NR
        m_Min_Max_ID = nMin_Max_ID
        m_Activ_YN = nActiv_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Start_DT = nStart_DT
        m_End_DT = nEnd_DT
        m_Last_Cost = nLast_Cost
        m_Psuedo_Min_Max_ID = nPsuedo_Min_Max_ID
        m_Warehouse_Item_Detail_ID = nWarehouse_Item_Detail_ID
        m_Skid_NR = nSkid_NR
        m_Primary_Warehouse_YN = nPrimary_Warehouse_YN
        m_Case_Qty_NR = nCase_Qty_NR
    End Sub

    '-----------------------
    ' Non-persistent fields
    '-----------------------
    Public ReadOnly Property Case_Warehouse_Qty_NR As Decimal
        Get
            ' Computed on every read from the Inventory and Case_Qty_NR properties and never
            ' stored, so this value does not reach a dto, a clone or either snapshot.
            If Inventory IsNot Nothing Then
                ' A missing case size counts as 1, so the result is the raw unit quantity:
                ' Inventory 30 with Case_Qty_NR Nothing gives 30.
                Dim FactorNumbwer As Decimal = Case_Qty_NR.GetValueOrDefault(1)
                ' A case size of zero is also treated as 1, which keeps the division below from
                ' throwing DivideByZeroException.
                If FactorNumbwer = 0 Then FactorNumbwer = 1
                ' Decimal division that is not rounded to whole cases: Inventory 48 with
                ' Case_Qty_NR 12 gives 4, while Inventory 50 gives 4.1666... at full decimal
                ' precision. Inventory has a value in this branch, so .Value on the nullable
                ' quotient cannot fail.
                Return (Inventory / FactorNumbwer).Value
            End If
            ' Returned when Inventory is Nothing, so callers cannot tell an unknown on-hand
            ' quantity from a true zero.
            Return 0
        End Get
        'Total OH Cases
    End Property
    ''' <summary>
    ''' Same case conversion as Case_Warehouse_Qty_NR, applied to Invoice_Qty; for example
    ''' Invoice_Qty 36 with Case_Qty_NR 6 gives 6.
    ''' </summary>
    Public ReadOnly Property Case_Committed_Qty_NR As Decimal
        Get
            If Invoice_Qty IsNot Nothing Then
                Dim FactorNumbwer As Decimal = Case_Qty_NR.GetValueOrDefault(1)
                If FactorNumbwer = 0 Then FactorNumbwer = 1
                ' Invoice_Qty is non-null in this branch, and a fractional result such as 7 / 6 =
                ' 1.1666... is returned unrounded.
                Return (Invoice_Qty / FactorNumbwer).Value
            End If
            Return 0
        End Get
        'Total Committed Cases
    End Property
    ''' <summary>
    ''' Same case conversion again, applied to Order_Qty: Order_Qty 100 gives 100 when Case_Qty_NR
    ''' is Nothing or 0, and 4.1666... when Case_Qty_NR is 24.
    ''' </summary>
    Public ReadOnly Property Case_On_PO_Qty_NR As Decimal
        Get
            If Order_Qty IsNot Nothing Then
                Dim FactorNumbwer As Decimal = Case_Qty_NR.GetValueOrDefault(1)
                If FactorNumbwer = 0 Then FactorNumbwer = 1
                Return (Order_Qty / FactorNumbwer).Value
            End If
            ' A Nothing Order_Qty yields zero, as in the other two case properties.
            Return 0
        End Get
        'Total On Order Cases
    End Property

    '----------------
    ' BaseBizDto's
    '----------------
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto most recently passed to LoadDataFromDto or built by GetDto; GetDto replaces it
    ''' with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_Inventory

    '-------------------------
    ' Persistent BizDataProperties
    '-------------------------
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_WarehouseActiv_YN As String
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Backs Inventory, the numerator of Case_Warehouse_Qty_NR.
    ''' </summary>
    Private m_Inventory As System.Nullable(Of Decimal)
    Private m_Invoice_Qty As System.Nullable(Of Decimal)
    Private m_Order_Qty As System.Nullable(Of Decimal)
    Private m_Ship_DT As System.Nullable(Of Date)
    Private m_Product_Exp_DT As System.Nullable(Of Date)
    Private m_AvgCost As System.Nullable(Of Decimal)
    Private m_Current_Min_Qty As System.Nullable(Of Decimal)
    Private m_Current_Max_Qty As System.Nullable(Of Decimal)
    Private m_Current_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_Current_Order_Multiplier_NR As System.Nullable(Of Decimal)
    Private m_Min_Max_ID As System.Nullable(Of Decimal)
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Start_DT As System.Nullable(Of Date)
    Private m_End_DT As System.Nullable(Of Date)
    Private m_Last_Cost As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Backs Psuedo_Min_Max_ID, which PkId returns as this object's key.
    ''' </summary>
    Private m_Psuedo_Min_Max_ID As String
    Private m_Warehouse_Item_Detail_ID As System.Nullable(Of Decimal)
    Private m_Skid_NR As System.Nullable(Of Decimal)
    Private m_Primary_Warehouse_YN As String
    ''' <summary>
    ''' Backs Case_Qty_NR, the divisor shared by all three case properties.
    ''' </summary>
    Private m_Case_Qty_NR As System.Nullable(Of Decimal)

    '------------------------------------------------------------
    ' Variables used to store original property values on BeginEdit
    '-------------------------------------------------------------
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot: BeginEdit fills these only when no edit is open, and CancelEdit copies them
    ''' back; no other member of this class reads them.
    ''' </summary>
    Private m_OldWarehouse_Name_TX As String
    Private m_OldWarehouseActiv_YN As String
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldInventory As System.Nullable(Of Decimal)
    Private m_OldInvoice_Qty As System.Nullable(Of Decimal)
    Private m_OldOrder_Qty As System.Nullable(Of Decimal)
    Private m_OldShip_DT As System.Nullable(Of Date)
    Private m_OldProduct_Exp_DT As System.Nullable(Of Date)
    Private m_OldAvgCost As System.Nullable(Of Decimal)
    Private m_OldCurrent_Min_Qty As System.Nullable(Of Decimal)
    Private m_OldCurrent_Max_Qty As System.Nullable(Of Decimal)
    Private m_OldCurrent_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldCurrent_Order_Multiplier_NR As System.Nullable(Of Decimal)
    Private m_OldMin_Max_ID As System.Nullable(Of Decimal)
    Private m_OldActiv_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldStart_DT As System.Nullable(Of Date)
    Private m_OldEnd_DT As System.Nullable(Of Date)
    Private m_OldLast_Cost As System.Nullable(Of Decimal)
    Private m_OldPsuedo_Min_Max_ID As String
    Private m_OldWarehouse_Item_Detail_ID As System.Nullable(Of Decimal)
    Private m_OldSkid_NR As System.Nullable(Of Decimal)
    Private m_OldPrimary_Warehouse_YN As String
    Private m_OldCase_Qty_NR As System.Nullable(Of Decimal)

    '------------------------------------------------------------
    ' Variables used to store data in AcceptChanges
    ' When an object is retrieved these variables are initialized and 
    ' then the data is loaded
    '-------------------------------------------------------------
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted snapshot: only AcceptChanges writes these, overwriting each with the current value,
    ''' and the Original properties are their only readers in this class.
    ''' </summary>
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgWarehouseActiv_YN As String
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgInventory As System.Nullable(Of Decimal)
    Private m_OrgInvoice_Qty As System.Nullable(Of Decimal)
    Private m_OrgOrder_Qty As System.Nullable(Of Decimal)
    Private m_OrgShip_DT As System.Nullable(Of Date)
    Private m_OrgProduct_Exp_DT As System.Nullable(Of Date)
    Private m_OrgAvgCost As System.Nullable(Of Decimal)
    Private m_OrgCurrent_Min_Qty As System.Nullable(Of Decimal)
    Private m_OrgCurrent_Max_Qty As System.Nullable(Of Decimal)
    Private m_OrgCurrent_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgCurrent_Order_Multiplier_NR As System.Nullable(Of Decimal)
    Private m_OrgMin_Max_ID As System.Nullable(Of Decimal)
    Private m_OrgActiv_YN As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgStart_DT As System.Nullable(Of Date)
    Private m_OrgEnd_DT As System.Nullable(Of Date)
    Private m_OrgLast_Cost As System.Nullable(Of Decimal)
    Private m_OrgPsuedo_Min_Max_ID As String
    Private m_OrgWarehouse_Item_Detail_ID As System.Nullable(Of Decimal)
    Private m_OrgSkid_NR As System.Nullable(Of Decimal)
    Private m_OrgPrimary_Warehouse_YN As String
    Private m_OrgCase_Qty_NR As System.Nullable(Of Decimal)


    '-------------------------------------------------------------
    ' Property to return parent list from a child object
    '-------------------------------------------------------------
    Friend m_ParentList As V_InventoryCollection
    '-------------------------------------------------------------
    ' Populate New with Defaults using GetNewDtoWithDefaultValues
    '-------------------------------------------------------------
    Public Overrides Sub LoadDefaults()
        ' Runs the inherited defaults first, so the two assignments below take effect after
        ' whatever the base sets.
        MyBase.LoadDefaults()
        ' ParentList must be set before LoadDefaults is called, because with m_ParentList Nothing
        ' this line throws NullReferenceException. The value goes through the Item_ID setter, so
        ' it raises a change notification when it differs from the stored one.
        Item_ID = m_ParentList.ItemId
        ' New rows start active; the setter stores "Y" and notifies only if Activ_YN was empty or
        ' held a different string.
        Activ_YN = "Y"

    End Sub
    ''' <summary>
    ''' Wraps the same m_ParentList field that code in this assembly can also set directly through
    ''' its Friend access; LoadDefaults and CancelEdit both read it.
    ''' </summary>
    Public Property ParentList() As V_InventoryCollection
        Get
            ParentList = m_ParentList
        End Get
        Set(ByVal value As V_InventoryCollection)
            ' Assigning only stores the reference; it does not add this object to the list.
            m_ParentList = value
        End Set
    End Property

    '-------------------------------------------------------------
    ' BeginEdit called at beginning of database load, 
    ' save a copy of the property data in case of CancelEdit
    '-------------------------------------------------------------
   
    Public Overrides Sub AcceptChanges()
        ' Copies each current field into its m_Org counterpart so the Original properties report
        ' the values as of this call. A new persisted field would need a line here and matching
        ' lines in BeginEdit, CancelEdit, LoadDataFromDto, GetDto, GetClone and the full
        ' constructor.
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgWarehouseActiv_YN = m_WarehouseActiv_YN
        m_OrgItem_ID = m_Item_ID
        m_OrgInventory = m_Inventory
        m_OrgInvoice_Qty = m_Invoice_Qty
        m_OrgOrder_Qty = m_Order_Qty
        m_OrgShip_DT = m_Ship_DT
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgAvgCost = m_AvgCost
        m_OrgCurrent_Min_Qty = m_Current_Min_Qty
        m_OrgCurrent_Max_Qty = m_Current_Max_Qty
        m_OrgCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR
        m_OrgCurrent_Order_Multiplier_NR = m_Current_Order_Multiplier_NR
        m_OrgMin_Max_ID = m_Min_Max_ID
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgStart_DT = m_Start_DT
        m_OrgEnd_DT = m_End_DT
        m_OrgLast_Cost = m_Last_Cost
        m_OrgPsuedo_Min_Max_ID = m_Psuedo_Min_Max_ID
        m_OrgWarehouse_Item_Detail_ID = m_Warehouse_Item_Detail_ID
        m_OrgSkid_NR = m_Skid_NR
        m_OrgPrimary_Warehouse_YN = m_Primary_Warehouse_YN
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        ' The base AcceptChanges runs only after the snapshot is taken, so by the time it runs the
        ' Original values already match the current ones.
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit session takes a snapshot; a repeated call while
        ' m_Editing is True keeps the older snapshot, so CancelEdit rolls back to the state before
        ' the first call.
        If Not m_Editing Then
            ' Fields are read directly rather than through the getters; the getters return the
            ' same values, so either form gives an identical snapshot.
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldWarehouseActiv_YN = m_WarehouseActiv_YN
            m_OldItem_ID = m_Item_ID
            m_OldInventory = m_Inventory
            m_OldInvoice_Qty = m_Invoice_Qty
            m_OldOrder_Qty = m_Order_Qty
            m_OldShip_DT = m_Ship_DT
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldAvgCost = m_AvgCost
            m_OldCurrent_Min_Qty = m_Current_Min_Qty
            m_OldCurrent_Max_Qty = m_Current_Max_Qty
            m_OldCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR
            m_OldCurrent_Order_Multiplier_NR = m_Current_Order_Multiplier_NR
            m_OldMin_Max_ID = m_Min_Max_ID
            m_OldActiv_YN = m_Activ_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldStart_DT = m_Start_DT
            m_OldEnd_DT = m_End_DT
            m_OldLast_Cost = m_Last_Cost
            m_OldPsuedo_Min_Max_ID = m_Psuedo_Min_Max_ID
            m_OldWarehouse_Item_Detail_ID = m_Warehouse_Item_Detail_ID
            m_OldSkid_NR = m_Skid_NR
            m_OldPrimary_Warehouse_YN = m_Primary_Warehouse_YN
            m_OldCase_Qty_NR = m_Case_Qty_NR
        End If
        ' Set even when the snapshot was skipped, marking the session as open for CancelEdit.
        m_Editing = True
    End Sub

    '-------------------------------------------------------------
    ' CancelEdit, restore orignial property values
    '-------------------------------------------------------------
    Public Overrides Sub CancelEdit()
        ' Values are restored only inside an edit session; with no BeginEdit before it, the
        ' current values stay as they are.
        If m_Editing Then
            ' Restores straight into the backing fields, bypassing the setters, so no change
            ' notification is raised for any rolled-back value.
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_WarehouseActiv_YN = m_OldWarehouseActiv_YN
            m_Item_ID = m_OldItem_ID
            m_Inventory = m_OldInventory
            m_Invoice_Qty = m_OldInvoice_Qty
            m_Order_Qty = m_OldOrder_Qty
            m_Ship_DT = m_OldShip_DT
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_AvgCost = m_OldAvgCost
            m_Current_Min_Qty = m_OldCurrent_Min_Qty
            m_Current_Max_Qty = m_OldCurrent_Max_Qty
            m_Current_Min_Order_Qty_NR = m_OldCurrent_Min_Order_Qty_NR
            m_Current_Order_Multiplier_NR = m_OldCurrent_Order_Multiplier_NR
            m_Min_Max_ID = m_OldMin_Max_ID
            m_Activ_YN = m_OldActiv_YN
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Start_DT = m_OldStart_DT
            m_End_DT = m_OldEnd_DT
            m_Last_Cost = m_OldLast_Cost
            m_Psuedo_Min_Max_ID = m_OldPsuedo_Min_Max_ID
            m_Warehouse_Item_Detail_ID = m_OldWarehouse_Item_Detail_ID
            m_Skid_NR = m_OldSkid_NR
            m_Primary_Warehouse_YN = m_OldPrimary_Warehouse_YN
            m_Case_Qty_NR = m_OldCase_Qty_NR
        End If
        ' Runs whether or not an edit was open. When the inherited m_NewObject flag is set and a
        ' parent list exists, the object removes itself from that list, so cancelling on such an
        ' object drops it from the collection instead of only restoring values. Both operands of
        ' And are evaluated, and neither has side effects.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' Remove this object from the parent collection
            m_ParentList.Remove(Me)
        End If
        ' Closes the session, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    '---------------
    ' DtoGUID Property
    '---------------
    Public Property DtoGUID() As Guid
        Get
            ' Plain get and set of m_DtoGUID; VB names are case-insensitive, so DtoGuid and
            ' m_DtoGuid name the same members. LoadDataFromDto copies this from the dto, GetDto
            ' copies it back, and GetClone gives the clone a new value.
            DtoGuid = m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGuid = Value
        End Set
    End Property
    '-------------------------
    ' Warehouse_ID Property
    '-------------------------
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing for a missing value and the wrapped decimal otherwise, which is the
            ' same result as the field itself; every nullable getter below reads the same way.
            If m_Warehouse_ID Is Nothing Then
                Warehouse_ID = Nothing
            Else
                Warehouse_ID = m_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Stores and notifies in three cases only: Nothing to a value, a value to Nothing, or
            ' one value to a different one. Nothing to Nothing, or an equal value, leaves the
            ' field untouched with no notification; setting 5 when 5.00 is stored is not a change,
            ' because Decimal equality compares numeric value. Every nullable setter in this class
            ' follows this pattern.
            If Value IsNot Nothing And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID IsNot Nothing And Value Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value IsNot Nothing AndAlso m_Warehouse_ID IsNot Nothing Then
                ' Nullable equality compares the underlying values, so only a real change reaches
                ' the store and notification below.
                If Not Value.Equals(m_Warehouse_ID) Then
                    m_Warehouse_ID = Value
                    NotifyPropertyChanged("Warehouse_ID")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Warehouse_Name_TX Property
    '-------------------------
    Public Property Warehouse_Name_TX() As String
        Get
            ' Returned as stored, which may be Nothing or an empty string.
            Warehouse_Name_TX = m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            ' String setters treat Nothing and the empty string alike through
            ' String.IsNullOrEmpty, so replacing one with the other is ignored: a field holding
            ' Nothing stays Nothing when "" is assigned, and the reverse. A non-empty value over
            ' an empty one, an empty value over a non-empty one, or one non-empty string over a
            ' different one is stored and notified. Every string property in this class uses this
            ' pattern.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                ' String.Equals here is ordinal and case-sensitive, so "Main" replaced by "MAIN"
                ' counts as a change and is notified.
                If Not Value.Equals(m_Warehouse_Name_TX) Then
                    m_Warehouse_Name_TX = Value
                    NotifyPropertyChanged("Warehouse_Name_TX")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' WarehouseActiv_YN Property
    '-------------------------
    Public Property WarehouseActiv_YN() As String
        Get
            WarehouseActiv_YN = m_WarehouseActiv_YN
        End Get
        Set(ByVal Value As String)
            ' The same ordinal rule applies, so "y" and "Y" are different values to this setter.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_WarehouseActiv_YN) Then
                m_WarehouseActiv_YN = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("WarehouseActiv_YN")
            ElseIf Not String.IsNullOrEmpty(m_WarehouseActiv_YN) And String.IsNullOrEmpty(Value) Then
                m_WarehouseActiv_YN = Value
                NotifyPropertyChanged("WarehouseActiv_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_WarehouseActiv_YN) Then
                If Not Value.Equals(m_WarehouseActiv_YN) Then
                    m_WarehouseActiv_YN = Value
                    NotifyPropertyChanged("WarehouseActiv_YN")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Item_ID Property
    '-------------------------
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' Item_ID is the only nullable property that LoadDefaults fills, taking the parent
            ' collection's ItemId.
            If m_Item_ID Is Nothing Then
                Item_ID = Nothing
            Else
                Item_ID = m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Follows the three-case rule of Warehouse_ID, so a new row that gets its item from
            ' LoadDefaults goes from Nothing to a value and is notified.
            If Value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value IsNot Nothing AndAlso m_Item_ID IsNot Nothing Then
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Inventory Property
    '-------------------------
    Public Property Inventory() As System.Nullable(Of Decimal)
        Get
            ' Inventory feeds Case_Warehouse_Qty_NR; while this reads Nothing, that property
            ' returns 0.
            If m_Inventory Is Nothing Then
                Inventory = Nothing
            Else
                Inventory = m_Inventory.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' A change here is notified only under the name "Inventory"; the derived case count is
            ' recomputed on its next read rather than announced.
            If Value IsNot Nothing And m_Inventory Is Nothing Then
                m_Inventory = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Inventory")
            ElseIf m_Inventory IsNot Nothing And Value Is Nothing Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf Value IsNot Nothing AndAlso m_Inventory IsNot Nothing Then
                If Not Value.Equals(m_Inventory) Then
                    m_Inventory = Value
                    NotifyPropertyChanged("Inventory")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Invoice_Qty Property
    '-------------------------
    Public Property Invoice_Qty() As System.Nullable(Of Decimal)
        Get
            ' Invoice_Qty feeds Case_Committed_Qty_NR, which returns 0 while this is Nothing.
            If m_Invoice_Qty Is Nothing Then
                Invoice_Qty = Nothing
            Else
                Invoice_Qty = m_Invoice_Qty.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Setting Invoice_Qty from 12 to 12.0 leaves the field as it is and raises nothing,
            ' because the decimals compare equal.
            If Value IsNot Nothing And m_Invoice_Qty Is Nothing Then
                m_Invoice_Qty = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf m_Invoice_Qty IsNot Nothing And Value Is Nothing Then
                m_Invoice_Qty = Value
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Invoice_Qty IsNot Nothing Then
                If Not Value.Equals(m_Invoice_Qty) Then
                    m_Invoice_Qty = Value
                    NotifyPropertyChanged("Invoice_Qty")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Order_Qty Property
    '-------------------------
    Public Property Order_Qty() As System.Nullable(Of Decimal)
        Get
            ' Order_Qty feeds Case_On_PO_Qty_NR.
            If m_Order_Qty Is Nothing Then
                Order_Qty = Nothing
            Else
                Order_Qty = m_Order_Qty.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Clearing Order_Qty to Nothing is stored and notified, and after that
            ' Case_On_PO_Qty_NR reads 0.
            If Value IsNot Nothing And m_Order_Qty Is Nothing Then
                m_Order_Qty = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Order_Qty")
            ElseIf m_Order_Qty IsNot Nothing And Value Is Nothing Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Order_Qty IsNot Nothing Then
                If Not Value.Equals(m_Order_Qty) Then
                    m_Order_Qty = Value
                    NotifyPropertyChanged("Order_Qty")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Ship_DT Property
    '-------------------------
    Public Property Ship_DT() As System.Nullable(Of Date)
        Get
            ' Date properties return the wrapped Date or Nothing, like the decimal ones.
            If m_Ship_DT Is Nothing Then
                Ship_DT = Nothing
            Else
                Ship_DT = m_Ship_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' For dates, Equals compares tick values, so assigning a Date for the same instant as
            ' the stored one is not a change.
            If Value IsNot Nothing And m_Ship_DT Is Nothing Then
                m_Ship_DT = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Ship_DT")
            ElseIf m_Ship_DT IsNot Nothing And Value Is Nothing Then
                m_Ship_DT = Value
                NotifyPropertyChanged("Ship_DT")
            ElseIf Value IsNot Nothing AndAlso m_Ship_DT IsNot Nothing Then
                If Not Value.Equals(m_Ship_DT) Then
                    m_Ship_DT = Value
                    NotifyPropertyChanged("Ship_DT")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Product_Exp_DT Property
    '-------------------------
    Public Property Product_Exp_DT() As System.Nullable(Of Date)
        Get
            ' Product_Exp_DT follows the same date rule as Ship_DT; clearing a stored date to
            ' Nothing is stored and notified.
            If m_Product_Exp_DT Is Nothing Then
                Product_Exp_DT = Nothing
            Else
                Product_Exp_DT = m_Product_Exp_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And m_Product_Exp_DT Is Nothing Then
                m_Product_Exp_DT = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf m_Product_Exp_DT IsNot Nothing And Value Is Nothing Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf Value IsNot Nothing AndAlso m_Product_Exp_DT IsNot Nothing Then
                If Not Value.Equals(m_Product_Exp_DT) Then
                    m_Product_Exp_DT = Value
                    NotifyPropertyChanged("Product_Exp_DT")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' AvgCost Property
    '-------------------------
    Public Property AvgCost() As System.Nullable(Of Decimal)
        Get
            ' AvgCost is stored as given; no derived value in this class reads it.
            If m_AvgCost Is Nothing Then
                AvgCost = Nothing
            Else
                AvgCost = m_AvgCost.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_AvgCost Is Nothing Then
                m_AvgCost = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("AvgCost")
            ElseIf m_AvgCost IsNot Nothing And Value Is Nothing Then
                m_AvgCost = Value
                NotifyPropertyChanged("AvgCost")
            ElseIf Value IsNot Nothing AndAlso m_AvgCost IsNot Nothing Then
                If Not Value.Equals(m_AvgCost) Then
                    m_AvgCost = Value
                    NotifyPropertyChanged("AvgCost")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Current_Min_Qty Property
    '-------------------------
    Public Property Current_Min_Qty() As System.Nullable(Of Decimal)
        Get
            ' Current_Min_Qty is copied to and from the dto like any other field; no derived value
            ' in this class reads it.
            If m_Current_Min_Qty Is Nothing Then
                Current_Min_Qty = Nothing
            Else
                Current_Min_Qty = m_Current_Min_Qty.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Current_Min_Qty Is Nothing Then
                m_Current_Min_Qty = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Current_Min_Qty")
            ElseIf m_Current_Min_Qty IsNot Nothing And Value Is Nothing Then
                m_Current_Min_Qty = Value
                NotifyPropertyChanged("Current_Min_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Current_Min_Qty IsNot Nothing Then
                If Not Value.Equals(m_Current_Min_Qty) Then
                    m_Current_Min_Qty = Value
                    NotifyPropertyChanged("Current_Min_Qty")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Current_Max_Qty Property
    '-------------------------
    Public Property Current_Max_Qty() As System.Nullable(Of Decimal)
        Get
            ' No ordering between Current_Max_Qty and Current_Min_Qty is checked in this class;
            ' each setter compares only against its own field.
            If m_Current_Max_Qty Is Nothing Then
                Current_Max_Qty = Nothing
            Else
                Current_Max_Qty = m_Current_Max_Qty.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Current_Max_Qty Is Nothing Then
                m_Current_Max_Qty = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Current_Max_Qty")
            ElseIf m_Current_Max_Qty IsNot Nothing And Value Is Nothing Then
                m_Current_Max_Qty = Value
                NotifyPropertyChanged("Current_Max_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Current_Max_Qty IsNot Nothing Then
                If Not Value.Equals(m_Current_Max_Qty) Then
                    m_Current_Max_Qty = Value
                    NotifyPropertyChanged("Current_Max_Qty")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Current_Min_Order_Qty_NR Property
    '-------------------------
    Public Property Current_Min_Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            ' Stored as given; nothing in this class rounds or limits quantities by this minimum.
            If m_Current_Min_Order_Qty_NR Is Nothing Then
                Current_Min_Order_Qty_NR = Nothing
            Else
                Current_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Current_Min_Order_Qty_NR Is Nothing Then
                m_Current_Min_Order_Qty_NR = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            ElseIf m_Current_Min_Order_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Current_Min_Order_Qty_NR = Value
                NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            ElseIf Value IsNot Nothing AndAlso m_Current_Min_Order_Qty_NR IsNot Nothing Then
                If Not Value.Equals(m_Current_Min_Order_Qty_NR) Then
                    m_Current_Min_Order_Qty_NR = Value
                    NotifyPropertyChanged("Current_Min_Order_Qty_NR")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Current_Order_Multiplier_NR Property
    '-------------------------
    Public Property Current_Order_Multiplier_NR() As System.Nullable(Of Decimal)
        Get
            ' Stored as given; nothing in this class rounds order quantities to this multiplier.
            If m_Current_Order_Multiplier_NR Is Nothing Then
                Current_Order_Multiplier_NR = Nothing
            Else
                Current_Order_Multiplier_NR = m_Current_Order_Multiplier_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Current_Order_Multiplier_NR Is Nothing Then
                m_Current_Order_Multiplier_NR = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Current_Order_Multiplier_NR")
            ElseIf m_Current_Order_Multiplier_NR IsNot Nothing And Value Is Nothing Then
                m_Current_Order_Multiplier_NR = Value
                NotifyPropertyChanged("Current_Order_Multiplier_NR")
            ElseIf Value IsNot Nothing AndAlso m_Current_Order_Multiplier_NR IsNot Nothing Then
                If Not Value.Equals(m_Current_Order_Multiplier_NR) Then
                    m_Current_Order_Multiplier_NR = Value
                    NotifyPropertyChanged("Current_Order_Multiplier_NR")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Min_Max_ID Property
    '-------------------------
    Public Property Min_Max_ID() As System.Nullable(Of Decimal)
        Get
            ' Min_Max_ID is a nullable decimal stored alongside the string Psuedo_Min_Max_ID; only
            ' the string serves as PkId.
            If m_Min_Max_ID Is Nothing Then
                Min_Max_ID = Nothing
            Else
                Min_Max_ID = m_Min_Max_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Min_Max_ID Is Nothing Then
                m_Min_Max_ID = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Min_Max_ID")
            ElseIf m_Min_Max_ID IsNot Nothing And Value Is Nothing Then
                m_Min_Max_ID = Value
                NotifyPropertyChanged("Min_Max_ID")
            ElseIf Value IsNot Nothing AndAlso m_Min_Max_ID IsNot Nothing Then
                If Not Value.Equals(m_Min_Max_ID) Then
                    m_Min_Max_ID = Value
                    NotifyPropertyChanged("Min_Max_ID")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Activ_YN Property
    '-------------------------
    Public Property Activ_YN() As String
        Get
            ' LoadDefaults sets this to "Y" for new rows; any other string passes through, because
            ' the setter only compares and stores.
            Activ_YN = m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Creat_BY Property
    '-------------------------
    Public Property Creat_BY() As String
        Get
            ' Creat_BY, like the other audit fields, is filled in this class only by loading, the
            ' full constructor, cloning or a direct assignment; no method stamps it automatically.
            Creat_BY = m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Creat_DT Property
    '-------------------------
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            ' Creat_DT compares by ticks like the other date properties, so reassigning the same
            ' timestamp raises nothing.
            If m_Creat_DT Is Nothing Then
                Creat_DT = Nothing
            Else
                Creat_DT = m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing Then
                If Not Value.Equals(m_Creat_DT) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Mod_BY Property
    '-------------------------
    Public Property Mod_BY() As String
        Get
            ' Mod_BY uses the string rule, so an empty user name does not overwrite Nothing, and
            ' Nothing does not overwrite an empty name.
            Mod_BY = m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Mod_DT Property
    '-------------------------
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            ' No setter here updates Mod_DT, so changing another property leaves it as it was.
            If m_Mod_DT Is Nothing Then
                Mod_DT = Nothing
            Else
                Mod_DT = m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing Then
                If Not Value.Equals(m_Mod_DT) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Start_DT Property
    '-------------------------
    Public Property Start_DT() As System.Nullable(Of Date)
        Get
            ' Start_DT and End_DT are independent, and no check in this class keeps End_DT after
            ' Start_DT.
            If m_Start_DT Is Nothing Then
                Start_DT = Nothing
            Else
                Start_DT = m_Start_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And m_Start_DT Is Nothing Then
                m_Start_DT = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Start_DT")
            ElseIf m_Start_DT IsNot Nothing And Value Is Nothing Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            ElseIf Value IsNot Nothing AndAlso m_Start_DT IsNot Nothing Then
                If Not Value.Equals(m_Start_DT) Then
                    m_Start_DT = Value
                    NotifyPropertyChanged("Start_DT")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' End_DT Property
    '-------------------------
    Public Property End_DT() As System.Nullable(Of Date)
        Get
            ' A Nothing End_DT is stored and passed to the dto as Nothing; nothing here turns it
            ' into a default date.
            If m_End_DT Is Nothing Then
                End_DT = Nothing
            Else
                End_DT = m_End_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And m_End_DT Is Nothing Then
                m_End_DT = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("End_DT")
            ElseIf m_End_DT IsNot Nothing And Value Is Nothing Then
                m_End_DT = Value
                NotifyPropertyChanged("End_DT")
            ElseIf Value IsNot Nothing AndAlso m_End_DT IsNot Nothing Then
                If Not Value.Equals(m_End_DT) Then
                    m_End_DT = Value
                    NotifyPropertyChanged("End_DT")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Last_Cost Property
    '-------------------------
    Public Property Last_Cost() As System.Nullable(Of Decimal)
        Get
            ' Last_Cost and AvgCost are separate stored costs; nothing in this class derives one
            ' from the other.
            If m_Last_Cost Is Nothing Then
                Last_Cost = Nothing
            Else
                Last_Cost = m_Last_Cost.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Last_Cost Is Nothing Then
                m_Last_Cost = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Last_Cost")
            ElseIf m_Last_Cost IsNot Nothing And Value Is Nothing Then
                m_Last_Cost = Value
                NotifyPropertyChanged("Last_Cost")
            ElseIf Value IsNot Nothing AndAlso m_Last_Cost IsNot Nothing Then
                If Not Value.Equals(m_Last_Cost) Then
                    m_Last_Cost = Value
                    NotifyPropertyChanged("Last_Cost")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Psuedo_Min_Max_ID Property
    '-------------------------
    Public Property Psuedo_Min_Max_ID() As String
        Get
            ' This string is what PkId returns, so changing it changes the key this object
            ' reports.
            Psuedo_Min_Max_ID = m_Psuedo_Min_Max_ID
        End Get
        Set(ByVal Value As String)
            ' Under the string rule, assigning "" over Nothing leaves the key Nothing, while
            ' assigning "" or Nothing over a non-empty key clears it with a notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Psuedo_Min_Max_ID) Then
                m_Psuedo_Min_Max_ID = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Psuedo_Min_Max_ID")
            ElseIf Not String.IsNullOrEmpty(m_Psuedo_Min_Max_ID) And String.IsNullOrEmpty(Value) Then
                m_Psuedo_Min_Max_ID = Value
                NotifyPropertyChanged("Psuedo_Min_Max_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Psuedo_Min_Max_ID) Then
                If Not Value.Equals(m_Psuedo_Min_Max_ID) Then
                    m_Psuedo_Min_Max_ID = Value
                    NotifyPropertyChanged("Psuedo_Min_Max_ID")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Warehouse_Item_Detail_ID Property
    '-------------------------
    Public Property Warehouse_Item_Detail_ID() As System.Nullable(Of Decimal)
        Get
            ' Warehouse_Item_Detail_ID is an ordinary nullable field here; the key this class
            ' reports is Psuedo_Min_Max_ID.
            If m_Warehouse_Item_Detail_ID Is Nothing Then
                Warehouse_Item_Detail_ID = Nothing
            Else
                Warehouse_Item_Detail_ID = m_Warehouse_Item_Detail_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Warehouse_Item_Detail_ID Is Nothing Then
                m_Warehouse_Item_Detail_ID = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Warehouse_Item_Detail_ID")
            ElseIf m_Warehouse_Item_Detail_ID IsNot Nothing And Value Is Nothing Then
                m_Warehouse_Item_Detail_ID = Value
                NotifyPropertyChanged("Warehouse_Item_Detail_ID")
            ElseIf Value IsNot Nothing AndAlso m_Warehouse_Item_Detail_ID IsNot Nothing Then
                If Not Value.Equals(m_Warehouse_Item_Detail_ID) Then
                    m_Warehouse_Item_Detail_ID = Value
                    NotifyPropertyChanged("Warehouse_Item_Detail_ID")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Skid_NR Property
    '-------------------------
    Public Property Skid_NR() As System.Nullable(Of Decimal)
        Get
            ' Skid_NR takes no part in the case calculations, which use only Case_Qty_NR as the
            ' divisor.
            If m_Skid_NR Is Nothing Then
                Skid_NR = Nothing
            Else
                Skid_NR = m_Skid_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Skid_NR Is Nothing Then
                m_Skid_NR = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Skid_NR")
            ElseIf m_Skid_NR IsNot Nothing And Value Is Nothing Then
                m_Skid_NR = Value
                NotifyPropertyChanged("Skid_NR")
            ElseIf Value IsNot Nothing AndAlso m_Skid_NR IsNot Nothing Then
                If Not Value.Equals(m_Skid_NR) Then
                    m_Skid_NR = Value
                    NotifyPropertyChanged("Skid_NR")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Primary_Warehouse_YN Property
    '-------------------------
    Public Property Primary_Warehouse_YN() As String
        Get
            ' Primary_Warehouse_YN uses the ordinal string rule, so "Y" to "y" is a change.
            Primary_Warehouse_YN = m_Primary_Warehouse_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Primary_Warehouse_YN) Then
                m_Primary_Warehouse_YN = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Primary_Warehouse_YN")
            ElseIf Not String.IsNullOrEmpty(m_Primary_Warehouse_YN) And String.IsNullOrEmpty(Value) Then
                m_Primary_Warehouse_YN = Value
                NotifyPropertyChanged("Primary_Warehouse_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_Warehouse_YN) Then
                If Not Value.Equals(m_Primary_Warehouse_YN) Then
                    m_Primary_Warehouse_YN = Value
                    NotifyPropertyChanged("Primary_Warehouse_YN")
                End If
            End If
        End Set
    End Property
    '-------------------------
    ' Case_Qty_NR Property
    '-------------------------
    Public Property Case_Qty_NR() As System.Nullable(Of Decimal)
        Get
            ' Read by all three case properties; Nothing or 0 here makes them divide by 1.
            If m_Case_Qty_NR Is Nothing Then
                Case_Qty_NR = Nothing
            Else
                Case_Qty_NR = m_Case_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' A change here is notified only under "Case_Qty_NR", although it alters all three
            ' case counts; moving from 12 to 6, for example, doubles each of them.
            If Value IsNot Nothing And m_Case_Qty_NR Is Nothing Then
                m_Case_Qty_NR = Value
                ' Mark the property as being modified, raising a PropertyChanged event.
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf m_Case_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf Value IsNot Nothing AndAlso m_Case_Qty_NR IsNot Nothing Then
                If Not Value.Equals(m_Case_Qty_NR) Then
                    m_Case_Qty_NR = Value
                    NotifyPropertyChanged("Case_Qty_NR")
                End If
            End If
        End Set
    End Property

    '------------------------
    ' Previous OldValue Properties
    '------------------------
    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the m_Org field directly, so the value is whatever AcceptChanges last
            ' copied. Comparing these with the current properties shows what changed since
            ' acceptance, and every Original property below works the same way.
            OriginalWarehouse_ID = m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            OriginalWarehouse_Name_TX = m_OrgWarehouse_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouseActiv_YN() As String
        Get
            OriginalWarehouseActiv_YN = m_OrgWarehouseActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            OriginalItem_ID = m_OrgItem_ID
        End Get
    End Property
    ''' <summary>
    ''' With 40 accepted and 35 current, comparing OriginalInventory with Inventory gives a drop of
    ''' 5 units since the last AcceptChanges; the class itself computes no such difference.
    ''' </summary>
    Public ReadOnly Property OriginalInventory() As System.Nullable(Of Decimal)
        Get
            OriginalInventory = m_OrgInventory
        End Get
    End Property
    Public ReadOnly Property OriginalInvoice_Qty() As System.Nullable(Of Decimal)
        Get
            OriginalInvoice_Qty = m_OrgInvoice_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Qty() As System.Nullable(Of Decimal)
        Get
            OriginalOrder_Qty = m_OrgOrder_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalShip_DT() As System.Nullable(Of Date)
        Get
            OriginalShip_DT = m_OrgShip_DT
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Exp_DT() As System.Nullable(Of Date)
        Get
            OriginalProduct_Exp_DT = m_OrgProduct_Exp_DT
        End Get
    End Property
    Public ReadOnly Property OriginalAvgCost() As System.Nullable(Of Decimal)
        Get
            OriginalAvgCost = m_OrgAvgCost
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Min_Qty() As System.Nullable(Of Decimal)
        Get
            OriginalCurrent_Min_Qty = m_OrgCurrent_Min_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Max_Qty() As System.Nullable(Of Decimal)
        Get
            OriginalCurrent_Max_Qty = m_OrgCurrent_Max_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Min_Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            OriginalCurrent_Min_Order_Qty_NR = m_OrgCurrent_Min_Order_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Order_Multiplier_NR() As System.Nullable(Of Decimal)
        Get
            OriginalCurrent_Order_Multiplier_NR = m_OrgCurrent_Order_Multiplier_NR
        End Get
    End Property
    Public ReadOnly Property OriginalMin_Max_ID() As System.Nullable(Of Decimal)
        Get
            OriginalMin_Max_ID = m_OrgMin_Max_ID
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalStart_DT() As System.Nullable(Of Date)
        Get
            OriginalStart_DT = m_OrgStart_DT
        End Get
    End Property
    Public ReadOnly Property OriginalEnd_DT() As System.Nullable(Of Date)
        Get
            OriginalEnd_DT = m_OrgEnd_DT
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Cost() As System.Nullable(Of Decimal)
        Get
            OriginalLast_Cost = m_OrgLast_Cost
        End Get
    End Property
    ''' <summary>
    ''' Holds the key as last accepted, which differs from PkId once Psuedo_Min_Max_ID is reassigned
    ''' after acceptance.
    ''' </summary>
    Public ReadOnly Property OriginalPsuedo_Min_Max_ID() As String
        Get
            OriginalPsuedo_Min_Max_ID = m_OrgPsuedo_Min_Max_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Item_Detail_ID() As System.Nullable(Of Decimal)
        Get
            OriginalWarehouse_Item_Detail_ID = m_OrgWarehouse_Item_Detail_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSkid_NR() As System.Nullable(Of Decimal)
        Get
            OriginalSkid_NR = m_OrgSkid_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPrimary_Warehouse_YN() As String
        Get
            OriginalPrimary_Warehouse_YN = m_OrgPrimary_Warehouse_YN
        End Get
    End Property
    ''' <summary>
    ''' Last accepted case size; the case properties use the current Case_Qty_NR, never this one.
    ''' </summary>
    Public ReadOnly Property OriginalCase_Qty_NR() As System.Nullable(Of Decimal)
        Get
            OriginalCase_Qty_NR = m_OrgCase_Qty_NR
        End Get
    End Property


    '-------------------------------------------------------------
    ' PkId Property
    '-------------------------------------------------------------
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The key is the string Psuedo_Min_Max_ID rather than one of the numeric IDs. It is
            ' Nothing until loaded or assigned, and a clone from GetClone reports the same key as
            ' its source.
            Return Psuedo_Min_Max_ID
        End Get
    End Property
    '-------------------------------------------------------------
    ' LoadDataFromDto Method
    ' Populates properties from a Dto returned from the data layer
    '-------------------------------------------------------------
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Inventory)
        ' Loading without a flag accepts the result, so afterwards the Original values equal the
        ' loaded ones.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' With Accept False, the values load while the previous accepted snapshot is kept, leaving the
    ''' Original properties unchanged. The dto must not be Nothing, since its members are read
    ''' directly.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Inventory, ByVal Accept As Boolean)
        ' Opens the load bracket before any setter runs; each assignment below goes through its
        ' setter and so may call NotifyPropertyChanged inside this bracket, which EndDataLoad
        ' closes.
        StartDataLoad()
        m_Dto = dto
        '------------------------------------------
        DtoGUID = dto.DtoGUID
        ' Deletion state comes from the dto along with its identity, before the field values.
        IsDeleted = dto.IsDeleted
        '------------------------------------------
        Warehouse_ID = dto.Warehouse_ID
        ' Setters skip unchanged values, so reloading the same dto into an already loaded object
        ' stores and notifies nothing for equal fields; a string field holding Nothing stays
        ' Nothing when the dto carries "".
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        WarehouseActiv_YN = dto.WarehouseActiv_YN
        Item_ID = dto.Item_ID
        Inventory = dto.Inventory
        Invoice_Qty = dto.Invoice_Qty
        Order_Qty = dto.Order_Qty
        Ship_DT = dto.Ship_DT
        Product_Exp_DT = dto.Product_Exp_DT
        AvgCost = dto.AvgCost
        Current_Min_Qty = dto.Current_Min_Qty
        Current_Max_Qty = dto.Current_Max_Qty
        Current_Min_Order_Qty_NR = dto.Current_Min_Order_Qty_NR
        Current_Order_Multiplier_NR = dto.Current_Order_Multiplier_NR
        Min_Max_ID = dto.Min_Max_ID
        Activ_YN = dto.Activ_YN
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Start_DT = dto.Start_DT
        End_DT = dto.End_DT
        Last_Cost = dto.Last_Cost
        Psuedo_Min_Max_ID = dto.Psuedo_Min_Max_ID
        Warehouse_Item_Detail_ID = dto.Warehouse_Item_Detail_ID
        Skid_NR = dto.Skid_NR
        Primary_Warehouse_YN = dto.Primary_Warehouse_YN
        Case_Qty_NR = dto.Case_Qty_NR
        '------------------------------------------
        ' Clear IsDirty and remove from m_Changes
        '------------------------------------------
        EndDataLoad()
        ' With Accept True, the loaded values become the Original snapshot; loading never touches
        ' the edit snapshot from BeginEdit.
        If Accept Then
            AcceptChanges()
        End If
        ' Child dto loading runs last, after acceptance, whichever value Accept has.
        LoadDataInChildDtos()
    End Sub
    '-------------------------------------------------------------
    ' GetDto Method
    ' Creates a Dto that can be passed to the data layer
    '-------------------------------------------------------------
    Public Function GetDto() As dtoV_Inventory
        ' Builds a new dto on every call rather than updating the loaded one, and stores it in
        ' m_Dto before GetChildDtos runs.
        m_Dto = New dtoV_Inventory
        '------------------------------------------
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied regardless of the insert or change flags below, so a dto can carry
        ' it together with either one.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: for an inserted object GetDto sets IsInserted on the dto
        ' and does not set HasChanges. An existing object gets HasChanges only when the inherited
        ' HasChanges is True; otherwise GetDto sets neither flag.
        If IsInserted Then
            ' Set dto as new so Linq2Sql will perform an insert
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        '------------------------------------------
        m_Dto.Warehouse_ID = Warehouse_ID
        ' Values are read through the getters, which return the backing fields as they are, so the
        ' dto mirrors the current state rather than the Original snapshot.
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.WarehouseActiv_YN = WarehouseActiv_YN
        m_Dto.Item_ID = Item_ID
        m_Dto.Inventory = Inventory
        m_Dto.Invoice_Qty = Invoice_Qty
        m_Dto.Order_Qty = Order_Qty
        m_Dto.Ship_DT = Ship_DT
        m_Dto.Product_Exp_DT = Product_Exp_DT
        m_Dto.AvgCost = AvgCost
        m_Dto.Current_Min_Qty = Current_Min_Qty
        m_Dto.Current_Max_Qty = Current_Max_Qty
        m_Dto.Current_Min_Order_Qty_NR = Current_Min_Order_Qty_NR
        m_Dto.Current_Order_Multiplier_NR = Current_Order_Multiplier_NR
        m_Dto.Min_Max_ID = Min_Max_ID
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Start_DT = Start_DT
        m_Dto.End_DT = End_DT
        m_Dto.Last_Cost = Last_Cost
        m_Dto.Psuedo_Min_Max_ID = Psuedo_Min_Max_ID
        m_Dto.Warehouse_Item_Detail_ID = Warehouse_Item_Detail_ID
        m_Dto.Skid_NR = Skid_NR
        m_Dto.Primary_Warehouse_YN = Primary_Warehouse_YN
        m_Dto.Case_Qty_NR = Case_Qty_NR
        '------------------------------------------
        ' Allow Dto's to be retrieved for child objects in child collection properties
        '------------------------------------------
        GetChildDtos()
        ' Returned after GetChildDtos has run on m_Dto.
        Return m_Dto
    End Function

    '-------------------------
    Public Function GetClone() As V_Inventory
        '-------------------------
        ' Create New object for Clone
        '-------------------------
        Dim newClone As V_Inventory = New V_Inventory
        '-------------------------
        ' Set new DtoGuid
        '-------------------------
        newClone.DtoGUID = Guid.NewGuid
        '-------------------------
        ' Set Property Values
        '-------------------------
        newClone.Warehouse_ID = Warehouse_ID
        ' The clone is built with the parameterless constructor, so LoadNew runs for it, and it
        ' gets a fresh DtoGUID so it is not tied to this object's dto. Values are copied through
        ' the clone's setters, so each value that differs from the clone's current one raises a
        ' notification on the clone. ParentList, IsDeleted and the snapshot fields are not copied
        ' from this object.
        newClone.Warehouse_Name_TX = Warehouse_Name_TX
        newClone.WarehouseActiv_YN = WarehouseActiv_YN
        newClone.Item_ID = Item_ID
        newClone.Inventory = Inventory
        newClone.Invoice_Qty = Invoice_Qty
        newClone.Order_Qty = Order_Qty
        newClone.Ship_DT = Ship_DT
        newClone.Product_Exp_DT = Product_Exp_DT
        newClone.AvgCost = AvgCost
        newClone.Current_Min_Qty = Current_Min_Qty
        newClone.Current_Max_Qty = Current_Max_Qty
        newClone.Current_Min_Order_Qty_NR = Current_Min_Order_Qty_NR
        newClone.Current_Order_Multiplier_NR = Current_Order_Multiplier_NR
        newClone.Min_Max_ID = Min_Max_ID
        newClone.Activ_YN = Activ_YN
        newClone.Creat_BY = Creat_BY
        newClone.Creat_DT = Creat_DT
        newClone.Mod_BY = Mod_BY
        newClone.Mod_DT = Mod_DT
        newClone.Start_DT = Start_DT
        newClone.End_DT = End_DT
        newClone.Last_Cost = Last_Cost
        ' The key string is copied as it is, so the clone and its source return equal PkId values.
        newClone.Psuedo_Min_Max_ID = Psuedo_Min_Max_ID
        newClone.Warehouse_Item_Detail_ID = Warehouse_Item_Detail_ID
        newClone.Skid_NR = Skid_NR
        newClone.Primary_Warehouse_YN = Primary_Warehouse_YN
        ' Last of the 28 copies; the case quantities need no copying, since they are recomputed
        ' from Inventory, Invoice_Qty, Order_Qty and this value.
        newClone.Case_Qty_NR = Case_Qty_NR
        ' Assign to Return Value
        Return newClone

    End Function
End Class
