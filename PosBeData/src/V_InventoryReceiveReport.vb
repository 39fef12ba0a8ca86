' Holds one row of inventory report data (warehouse, item, UPC, quantity, dates, costs, activity
' type, and department, category and sub-category IDs with names) as a bindable object derived
' from BaseBizDataObject. Rows arrive through LoadDataFromDto, which writes every field through
' the change-checking property setters between StartDataLoad and EndDataLoad, then by default
' calls AcceptChanges to copy them into the Org snapshot that the Original* properties expose.
' BeginEdit copies the current values into the Old set, and CancelEdit writes them back; when the
' new-object flag is set, CancelEdit also removes the row from its parent collection. GetDto
' builds a fresh dto from the current values. GetClone copies them into a new object with a new
' DtoGUID, and PurchasedPriceCustom derives a year-scaled share of Total_Cost_NR.
Imports GalriVik
Imports PosCommon


Public Class V_InventoryReceiveReport
    Inherits BaseBizDataObject

#Region "Declarations"
    ''' <summary>
    ''' Identity that travels with the dto. LoadDataFromDto takes it from the dto, GetDto writes it
    ''' back, and GetClone gives the copy a freshly generated value, so the copy never shares the
    ''' source's identity.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The last dto this object touched. LoadDataFromDto points it at the dto passed in, and each
    ''' GetDto call replaces it with the dto it builds.
    ''' </summary>
    Private m_Dto As dtoV_InventoryReceiveReport
    ''' <summary>
    ''' Live values behind the public properties. The setters assign them only on a real change,
    ''' BeginEdit and CancelEdit copy them to and from the Old set, and AcceptChanges copies them
    ''' into the Org set. The long constructor writes them directly.
    ''' </summary>
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Warehouse As String
    Private m_Item_Name_TX As String
    Private m_UPC As String
    Private m_Inventory As System.Nullable(Of Decimal)
    Private m_Inventory_Date_DT As System.Nullable(Of DateTime)
    Private m_Cost As System.Nullable(Of Decimal)
    Private m_Total_Cost_NR As System.Nullable(Of Decimal)
    Private m_Activity_Type_TX As String
    Private m_Inventory_In_ID As System.Nullable(Of Decimal)
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_Name_TX As String

    'Old values for when EnableBindingCancel is set to True
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse As String
    Private m_OldItem_Name_TX As String
    Private m_OldUPC As String
    Private m_OldInventory As System.Nullable(Of Decimal)
    Private m_OldInventory_Date_DT As System.Nullable(Of DateTime)
    Private m_OldCost As System.Nullable(Of Decimal)
    Private m_OldTotal_Cost_NR As System.Nullable(Of Decimal)
    Private m_OldActivity_Type_TX As String
    Private m_OldInventory_In_ID As System.Nullable(Of Decimal)
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category_Name_TX As String

    'original values for the collection class to find the right object to update when the key changes
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse As String
    Private m_OrgItem_Name_TX As String
    Private m_OrgUPC As String
    Private m_OrgInventory As System.Nullable(Of Decimal)
    Private m_OrgInventory_Date_DT As System.Nullable(Of DateTime)
    Private m_OrgCost As System.Nullable(Of Decimal)
    Private m_OrgTotal_Cost_NR As System.Nullable(Of Decimal)
    Private m_OrgActivity_Type_TX As String
    Private m_OrgInventory_In_ID As System.Nullable(Of Decimal)
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_Name_TX As String
    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgSub_Category_Name_TX As String

    ''' <summary>
    ''' The collection this row sits in. It is Friend, so code in the same assembly can set it
    ''' without going through ParentList, and CancelEdit uses it to drop a new row.
    ''' </summary>
    Friend m_ParentList As V_InventoryReceiveReportCollection

#End Region 'Declarations

    ''' <summary>
    ''' Calculates the purchased price of the inventory based on the Inventory date.
    ''' Business rules are as below:
    ''' 1. For 2015 and previous:30% of total price 
    ''' 2. For 2016: 50% of total price
    ''' 3. For 2017 and onwards:100% of total price
    ''' </summary>
    Public ReadOnly Property PurchasedPriceCustom() As Decimal
        Get
            Dim result As Decimal

            ' A missing Total_Cost_NR counts as zero, so the result is then zero whatever the date
            ' is.
            Dim total_cost = Me.Total_Cost_NR.GetValueOrDefault()
            ' Only the calendar Year of the date is used; month, day and time never change the
            ' rate.
            If (Me.Inventory_Date_DT.HasValue) Then

                Dim inventoryDate = Me.Inventory_Date_DT.Value

                ' Years before the single year tested by equality below take the 30% rate. For
                ' example, a Total_Cost_NR of 250 gives 75.
                If (inventoryDate.Year < 2016) Then
                    ' The multiplication runs in Double and the product is converted back to
                    ' Decimal by CDec.
                    result = CDec(CDbl(total_cost) * 0.3)
                ElseIf (inventoryDate.Year = 2016) Then
                    ' Exactly one year takes half. For example, a Total_Cost_NR of 250 gives 125.
                    result = CDec(CDbl(total_cost) * 0.5)
                Else
                    ' Every later year returns the total unchanged, with no Double round trip.
                    result = total_cost
                End If


            Else
                ' With no Inventory_Date_DT, the row falls back to the same 30% rate as the early
                ' years. For example, 250 gives 75.
                result = CDec(CDbl(total_cost) * 0.3)
            End If

            ' The value is computed on every read and is never stored; setting Total_Cost_NR or
            ' Inventory_Date_DT raises no change notice under this property's name.
            Return result

        End Get
    End Property

#Region "CreateNewAndCopy"

    'Default constructor
    Public Sub New()
        MyBase.New()

        ' Only this constructor calls LoadNew, and it runs after the base constructor has
        ' finished.
        LoadNew()

    End Sub

    'Primary Key constructor (this is what NEW() should call in most cases)
    Public Sub New(ByVal nWarehouse_ID As System.Nullable(Of Decimal), ByVal nWarehouse As String, ByVal nItem_Name_TX As String, ByVal nUPC As String, ByVal nInventory As System.Nullable(Of Decimal), ByVal nInventory_Date_DT As System.Nullable(Of DateTime), ByVal nCost As System.Nullable(Of Decimal), ByVal nTotal_Cost_NR As System.Nullable(Of Decimal), ByVal nActivity_Type_TX As String, ByVal nInventory_In_ID As System.Nullable(Of Decimal), ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nDept_Name_TX As String, ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nCategory_Name_TX As String, ByVal nSub_Category_ID As System.Nullable(Of Decimal), ByVal nSub_Category_Name_TX As String)

        ' Every column is written straight to its field, bypassing the setters. No
        ' NotifyPropertyChanged is raised, LoadNew is not called, DtoGUID is not assigned, and the
        ' Org and Old sets stay untouched until AcceptChanges or BeginEdit runs.
        Me.m_Warehouse_ID = nWarehouse_ID
        Me.m_Warehouse = nWarehouse
        Me.m_Item_Name_TX = nItem_Name_TX
        Me.m_UPC = nUPC
        Me.m_Inventory = nInventory
        Me.m_Inventory_Date_DT = nInventory_Date_DT
        Me.m_Cost = nCost
        Me.m_Total_Cost_NR = nTotal_Cost_NR
        Me.m_Activity_Type_TX = nActivity_Type_TX
        Me.m_Inventory_In_ID = nInventory_In_ID
        Me.m_Mod_DT = nMod_DT
        Me.m_Dept_ID = nDept_ID
        Me.m_Dept_Name_TX = nDept_Name_TX
        Me.m_Category_ID = nCategory_ID
        Me.m_Category_Name_TX = nCategory_Name_TX
        Me.m_Sub_Category_ID = nSub_Category_ID
        Me.m_Sub_Category_Name_TX = nSub_Category_Name_TX

    End Sub


#End Region 'CreateNewAndCopy

#Region "Parent"

    'these are the objects that are directly linked to THIS object

    Public Property ParentList() As V_InventoryReceiveReportCollection
        Get
            ' Plain accessor. Neither getting nor setting raises a change notice or touches the
            ' collection itself.
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As V_InventoryReceiveReportCollection)
            ' Replacing the list here does not remove the row from a previous list; it only
            ' changes which list CancelEdit would remove it from.
            Me.m_ParentList = Value
        End Set
    End Property

#End Region 'Parent

#Region "State Management"


    ''' <summary>
    ''' Fills the Org snapshot from the current fields. After this, the Original* properties report
    ''' the values as they stood at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'set the original values
        Me.m_OrgWarehouse_ID = Me.m_Warehouse_ID
        Me.m_OrgWarehouse = Me.m_Warehouse
        Me.m_OrgItem_Name_TX = Me.m_Item_Name_TX
        Me.m_OrgUPC = Me.m_UPC
        Me.m_OrgInventory = Me.m_Inventory
        Me.m_OrgInventory_Date_DT = Me.m_Inventory_Date_DT
        Me.m_OrgCost = Me.m_Cost
        Me.m_OrgTotal_Cost_NR = Me.m_Total_Cost_NR
        Me.m_OrgActivity_Type_TX = Me.m_Activity_Type_TX
        Me.m_OrgInventory_In_ID = Me.m_Inventory_In_ID
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgDept_ID = Me.m_Dept_ID
        Me.m_OrgDept_Name_TX = Me.m_Dept_Name_TX
        Me.m_OrgCategory_ID = Me.m_Category_ID
        Me.m_OrgCategory_Name_TX = Me.m_Category_Name_TX
        Me.m_OrgSub_Category_ID = Me.m_Sub_Category_ID
        Me.m_OrgSub_Category_Name_TX = Me.m_Sub_Category_Name_TX

        ' The base AcceptChanges runs only after every Org field has been copied.
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The guard keeps the first snapshot across nested calls. For example, if BeginEdit runs,
        ' UPC changes and BeginEdit runs again, a later CancelEdit restores the UPC from before
        ' the first call.
        If Not Me.m_Editing Then
            'save the original state so can cancel later - ONLY if not ALREADY editing !

            Me.m_OldWarehouse_ID = Me.m_Warehouse_ID
            Me.m_OldWarehouse = Me.m_Warehouse
            Me.m_OldItem_Name_TX = Me.m_Item_Name_TX
            Me.m_OldUPC = Me.m_UPC
            Me.m_OldInventory = Me.m_Inventory
            Me.m_OldInventory_Date_DT = Me.m_Inventory_Date_DT
            Me.m_OldCost = Me.m_Cost
            Me.m_OldTotal_Cost_NR = Me.m_Total_Cost_NR
            Me.m_OldActivity_Type_TX = Me.m_Activity_Type_TX
            Me.m_OldInventory_In_ID = Me.m_Inventory_In_ID
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldDept_ID = Me.m_Dept_ID
            Me.m_OldDept_Name_TX = Me.m_Dept_Name_TX
            Me.m_OldCategory_ID = Me.m_Category_ID
            Me.m_OldCategory_Name_TX = Me.m_Category_Name_TX
            Me.m_OldSub_Category_ID = Me.m_Sub_Category_ID
            Me.m_OldSub_Category_Name_TX = Me.m_Sub_Category_Name_TX

        End If

        ' Set unconditionally and not counted, so one CancelEdit ends any number of nested
        ' BeginEdit calls.
        Me.m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()
        ' Without an open edit the Old values may be stale or never set, so the fields are left
        ' alone.
        If Me.m_Editing Then
            'put the old values back for all editable fields


            Me.m_Warehouse_ID = Me.m_OldWarehouse_ID
            ' The restore writes the fields directly, so no NotifyPropertyChanged is raised for
            ' the reverted values.
            Me.m_Warehouse = Me.m_OldWarehouse
            Me.m_Item_Name_TX = Me.m_OldItem_Name_TX
            Me.m_UPC = Me.m_OldUPC
            Me.m_Inventory = Me.m_OldInventory
            Me.m_Inventory_Date_DT = Me.m_OldInventory_Date_DT
            Me.m_Cost = Me.m_OldCost
            Me.m_Total_Cost_NR = Me.m_OldTotal_Cost_NR
            Me.m_Activity_Type_TX = Me.m_OldActivity_Type_TX
            Me.m_Inventory_In_ID = Me.m_OldInventory_In_ID
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Dept_ID = Me.m_OldDept_ID
            Me.m_Dept_Name_TX = Me.m_OldDept_Name_TX
            Me.m_Category_ID = Me.m_OldCategory_ID
            Me.m_Category_Name_TX = Me.m_OldCategory_Name_TX
            Me.m_Sub_Category_ID = Me.m_OldSub_Category_ID
            Me.m_Sub_Category_Name_TX = Me.m_OldSub_Category_Name_TX

        End If

        ' The check uses And rather than AndAlso, so both sides are evaluated. It also runs when
        ' no edit was open, which means a plain CancelEdit on a new row that sits in a list
        ' removes it.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
            'row had not been saved before, so need to remove from parent collection
            Me.m_ParentList.Remove(Me)
        End If

        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        Me.m_Editing = False

    End Sub

#End Region 'State Management

#Region "Public properties"

    ''' <summary>
    ''' Unlike the column properties, the setter assigns even when the value is unchanged.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            Me.m_DtoGUID = Value
            'no notify on Dto properties
        End Set
    End Property

    ''' <summary>
    ''' Nullable Decimal column. The setter below follows the pattern shared by every nullable
    ''' property in this class.
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            ' An unset field returns Nothing. Otherwise the getter returns a new Nullable holding
            ' the same value, which compares equal to the field.
            If Not m_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three branches: empty to value, value to empty, and value to a different value.
            ' Setting Nothing over Nothing, or a value equal to the stored one, assigns nothing
            ' and raises no notice.
            If (Value.HasValue And Not Me.m_Warehouse_ID.HasValue) Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Me.m_Warehouse_ID.HasValue And Not Value.HasValue) Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Warehouse_ID.HasValue AndAlso Not Value.Equals(Me.m_Warehouse_ID)) Then
                ' Reached only when both sides have values that differ. Decimal equality ignores
                ' scale, so setting 1.00 over a stored 1.0 never gets here: the field keeps 1.0
                ' and no notice is raised.
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String column. The setter below follows the pattern shared by every string property in this
    ''' class.
    ''' </summary>
    Public Property Warehouse() As String
        Get
            Return m_Warehouse
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty treats Nothing and "" alike. Going from Nothing to "" or from
            ' "" to Nothing assigns nothing, so the stored form of an empty value can survive a
            ' set.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Warehouse)) Then
                Me.m_Warehouse = Value
                NotifyPropertyChanged("Warehouse")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Warehouse) And String.IsNullOrEmpty(Value)) Then
                ' A non-empty value being cleared takes whatever empty form was passed in, either
                ' Nothing or "".
                Me.m_Warehouse = Value
                NotifyPropertyChanged("Warehouse")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Warehouse) AndAlso Not Value.Equals(Me.m_Warehouse)) Then
                ' String.Equals here is ordinal and case-sensitive, so changing "abc" to "ABC"
                ' counts as a change and raises a notice.
                Me.m_Warehouse = Value
                NotifyPropertyChanged("Warehouse")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules as Warehouse. Only content that differs in the ordinal, case-sensitive
    ''' sense replaces the stored name.
    ''' </summary>
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Item_Name_TX)) Then
                Me.m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Item_Name_TX) And String.IsNullOrEmpty(Value)) Then
                Me.m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Item_Name_TX) AndAlso Not Value.Equals(Me.m_Item_Name_TX)) Then
                Me.m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String, so leading zeros and any formatting pass through unchanged. Comparison is
    ''' ordinal, with no numeric normalisation.
    ''' </summary>
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_UPC)) Then
                Me.m_UPC = Value
                NotifyPropertyChanged("UPC")
            ElseIf (Not String.IsNullOrEmpty(Me.m_UPC) And String.IsNullOrEmpty(Value)) Then
                Me.m_UPC = Value
                NotifyPropertyChanged("UPC")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_UPC) AndAlso Not Value.Equals(Me.m_UPC)) Then
                Me.m_UPC = Value
                NotifyPropertyChanged("UPC")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Quantity column, copied as is into the dto and into clones. Nothing in this class totals it
    ''' or checks it against Cost.
    ''' </summary>
    Public Property Inventory() As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Inventory.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not Me.m_Inventory.HasValue) Then
                Me.m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf (Me.m_Inventory.HasValue And Not Value.HasValue) Then
                Me.m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf (Value.HasValue AndAlso Me.m_Inventory.HasValue AndAlso Not Value.Equals(Me.m_Inventory)) Then
                Me.m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Its Year picks the rate in PurchasedPriceCustom.
    ''' </summary>
    Public Property Inventory_Date_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Inventory_Date_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Inventory_Date_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not Me.m_Inventory_Date_DT.HasValue) Then
                Me.m_Inventory_Date_DT = Value
                NotifyPropertyChanged("Inventory_Date_DT")
            ElseIf (Me.m_Inventory_Date_DT.HasValue And Not Value.HasValue) Then
                Me.m_Inventory_Date_DT = Value
                NotifyPropertyChanged("Inventory_Date_DT")
            ElseIf (Value.HasValue AndAlso Me.m_Inventory_Date_DT.HasValue AndAlso Not Value.Equals(Me.m_Inventory_Date_DT)) Then
                Me.m_Inventory_Date_DT = Value
                NotifyPropertyChanged("Inventory_Date_DT")
            End If
        End Set
    End Property

    Public Property Cost() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Cost.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not Me.m_Cost.HasValue) Then
                Me.m_Cost = Value
                NotifyPropertyChanged("Cost")
            ElseIf (Me.m_Cost.HasValue And Not Value.HasValue) Then
                Me.m_Cost = Value
                NotifyPropertyChanged("Cost")
            ElseIf (Value.HasValue AndAlso Me.m_Cost.HasValue AndAlso Not Value.Equals(Me.m_Cost)) Then
                Me.m_Cost = Value
                NotifyPropertyChanged("Cost")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The amount that PurchasedPriceCustom scales. Nothing here keeps it in step with Cost times
    ''' Inventory; each is stored as given.
    ''' </summary>
    Public Property Total_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Total_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Total_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not Me.m_Total_Cost_NR.HasValue) Then
                Me.m_Total_Cost_NR = Value
                NotifyPropertyChanged("Total_Cost_NR")
            ElseIf (Me.m_Total_Cost_NR.HasValue And Not Value.HasValue) Then
                Me.m_Total_Cost_NR = Value
                NotifyPropertyChanged("Total_Cost_NR")
            ElseIf (Value.HasValue AndAlso Me.m_Total_Cost_NR.HasValue AndAlso Not Value.Equals(Me.m_Total_Cost_NR)) Then
                Me.m_Total_Cost_NR = Value
                NotifyPropertyChanged("Total_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same case-sensitive rule applies, so values differing only in letter case count as
    ''' different activity types.
    ''' </summary>
    Public Property Activity_Type_TX() As String
        Get
            Return m_Activity_Type_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activity_Type_TX)) Then
                Me.m_Activity_Type_TX = Value
                NotifyPropertyChanged("Activity_Type_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Activity_Type_TX) And String.IsNullOrEmpty(Value)) Then
                Me.m_Activity_Type_TX = Value
                NotifyPropertyChanged("Activity_Type_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activity_Type_TX) AndAlso Not Value.Equals(Me.m_Activity_Type_TX)) Then
                Me.m_Activity_Type_TX = Value
                NotifyPropertyChanged("Activity_Type_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned by PkId. GetClone copies it, so a clone reports the same PkId as its source even
    ''' though its DtoGUID differs.
    ''' </summary>
    Public Property Inventory_In_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory_In_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Inventory_In_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not Me.m_Inventory_In_ID.HasValue) Then
                Me.m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf (Me.m_Inventory_In_ID.HasValue And Not Value.HasValue) Then
                Me.m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Inventory_In_ID.HasValue AndAlso Not Value.Equals(Me.m_Inventory_In_ID)) Then
                Me.m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same tick-based DateTime comparison as Inventory_Date_DT. The class itself never stamps this
    ''' field; it only holds what is loaded or set.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not Me.m_Mod_DT.HasValue) Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Me.m_Mod_DT.HasValue And Not Value.HasValue) Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT)) Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The department, category and sub-category IDs and their names are set independently. Nothing
    ''' here checks that an ID matches its name or that a sub-category belongs to its category.
    ''' </summary>
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not Me.m_Dept_ID.HasValue) Then
                Me.m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Me.m_Dept_ID.HasValue And Not Value.HasValue) Then
                Me.m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Dept_ID.HasValue AndAlso Not Value.Equals(Me.m_Dept_ID)) Then
                Me.m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Dept_Name_TX)) Then
                Me.m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Dept_Name_TX) And String.IsNullOrEmpty(Value)) Then
                Me.m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Dept_Name_TX) AndAlso Not Value.Equals(Me.m_Dept_Name_TX)) Then
                Me.m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rules as Warehouse_ID. A category name can be cleared while this ID keeps its
    ''' value, and the reverse is also possible.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not Me.m_Category_ID.HasValue) Then
                Me.m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Me.m_Category_ID.HasValue And Not Value.HasValue) Then
                Me.m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Category_ID.HasValue AndAlso Not Value.Equals(Me.m_Category_ID)) Then
                Me.m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Category_Name_TX)) Then
                Me.m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Category_Name_TX) And String.IsNullOrEmpty(Value)) Then
                Me.m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Category_Name_TX) AndAlso Not Value.Equals(Me.m_Category_Name_TX)) Then
                Me.m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rules as Warehouse_ID. Clearing this ID leaves Sub_Category_Name_TX untouched.
    ''' </summary>
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not Me.m_Sub_Category_ID.HasValue) Then
                Me.m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Me.m_Sub_Category_ID.HasValue And Not Value.HasValue) Then
                Me.m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(Me.m_Sub_Category_ID)) Then
                Me.m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    Public Property Sub_Category_Name_TX() As String
        Get
            Return m_Sub_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Sub_Category_Name_TX)) Then
                Me.m_Sub_Category_Name_TX = Value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Sub_Category_Name_TX) And String.IsNullOrEmpty(Value)) Then
                Me.m_Sub_Category_Name_TX = Value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Sub_Category_Name_TX) AndAlso Not Value.Equals(Me.m_Sub_Category_Name_TX)) Then
                Me.m_Sub_Category_Name_TX = Value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns the Org snapshot from the last AcceptChanges call. Property setters and CancelEdit
    ''' do not change it, and it holds no snapshot before the first AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse() As String
        Get
            Return m_OrgWarehouse
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUPC() As String
        Get
            Return m_OrgUPC
        End Get
    End Property

    Public ReadOnly Property OriginalInventory() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Date_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgInventory_Date_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCost() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost
        End Get
    End Property

    Public ReadOnly Property OriginalTotal_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTotal_Cost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalActivity_Type_TX() As String
        Get
            Return m_OrgActivity_Type_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_In_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_In_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_Name_TX() As String
        Get
            Return m_OrgSub_Category_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Boxes Inventory_In_ID, so an unset ID comes back as Nothing rather than as a boxed empty
    ''' Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Inventory_In_ID
        End Get
    End Property

#End Region 'Public properties

#Region "DTO Load Code"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryReceiveReport)
        ' Convenience overload that always accepts, so the Org snapshot matches the loaded dto.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryReceiveReport, ByVal Accept As Boolean)
        'for LOADS only - property set events will not trigger an Update state (or set HasChanges)
        Me.StartDataLoad()

        ' A Nothing dto throws on the next line, after StartDataLoad has run and before
        ' EndDataLoad is reached.
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is copied before the columns. DtoGUID and IsDeleted are the only row-state
        ' values loaded; IsInserted and HasChanges are not read from the dto.
        Me.IsDeleted = dto.IsDeleted

        ' The columns go through the setters, so the change checks apply. A dto value equal to the
        ' current one, or a string moving between Nothing and "", leaves the current field as it
        ' was.
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse = dto.Warehouse
        Me.Item_Name_TX = dto.Item_Name_TX
        Me.UPC = dto.UPC
        Me.Inventory = dto.Inventory
        Me.Inventory_Date_DT = dto.Inventory_Date_DT
        Me.Cost = dto.Cost
        Me.Total_Cost_NR = dto.Total_Cost_NR
        Me.Activity_Type_TX = dto.Activity_Type_TX
        Me.Inventory_In_ID = dto.Inventory_In_ID
        Me.Mod_DT = dto.Mod_DT
        Me.Dept_ID = dto.Dept_ID
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Category_ID = dto.Category_ID
        Me.Category_Name_TX = dto.Category_Name_TX
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Sub_Category_Name_TX = dto.Sub_Category_Name_TX


        'child objects are loaded (in the collection class) immediately AFTER this object
        Me.EndDataLoad()

        ' With Accept set to False, the Org snapshot keeps its earlier values, so the Original*
        ' properties lag behind the loaded data until AcceptChanges is called.
        If Accept Then Me.AcceptChanges()

        ' Child dto loading runs last, after EndDataLoad and after the optional AcceptChanges.
        Me.LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As dtoV_InventoryReceiveReport

        'always re-create the dto
        Me.m_Dto = New dtoV_InventoryReceiveReport
        ' Replacing m_Dto drops this object's reference to any dto taken in by LoadDataFromDto or
        ' returned by an earlier GetDto; callers holding one keep their own copy.
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins over HasChanges. An inserted row that was also edited sets only
        ' IsInserted, and an unchanged row sets neither flag.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If


        ' The values are read through the getters, so unset nullable columns arrive in the dto as
        ' Nothing.
        Me.m_Dto.Warehouse_ID = Me.Warehouse_ID
        Me.m_Dto.Warehouse = Me.Warehouse
        Me.m_Dto.Item_Name_TX = Me.Item_Name_TX
        Me.m_Dto.UPC = Me.UPC
        Me.m_Dto.Inventory = Me.Inventory
        Me.m_Dto.Inventory_Date_DT = Me.Inventory_Date_DT
        Me.m_Dto.Cost = Me.Cost
        Me.m_Dto.Total_Cost_NR = Me.Total_Cost_NR
        Me.m_Dto.Activity_Type_TX = Me.Activity_Type_TX
        Me.m_Dto.Inventory_In_ID = Me.Inventory_In_ID
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Dept_ID = Me.Dept_ID
        Me.m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        Me.m_Dto.Category_ID = Me.Category_ID
        Me.m_Dto.Category_Name_TX = Me.Category_Name_TX
        Me.m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        Me.m_Dto.Sub_Category_Name_TX = Me.Sub_Category_Name_TX


        'Do any child objects
        '-------------------------------------------------

        Me.GetChildDtos()

        ' Each call builds a separate dto, so two calls give two distinct objects with the same
        ' values.
        Return Me.m_Dto

    End Function

#End Region 'DTO Load Code

#Region "GetClone"

    Public Function GetClone() As V_InventoryReceiveReport
        ' Uses the default constructor, so LoadNew runs for the clone before any values are
        ' copied.
        Dim c As V_InventoryReceiveReport = New V_InventoryReceiveReport

        c.DtoGUID = System.Guid.NewGuid                       'set new guid value - so saves a new record - NOT this one !!

        ' The values are copied through the clone's setters, so each non-empty value raises
        ' NotifyPropertyChanged on the clone. IsDeleted, ParentList, and the Old and Org sets are
        ' not copied.
        c.Warehouse_ID = Me.Warehouse_ID
        c.Warehouse = Me.Warehouse
        c.Item_Name_TX = Me.Item_Name_TX
        c.UPC = Me.UPC
        c.Inventory = Me.Inventory
        c.Inventory_Date_DT = Me.Inventory_Date_DT
        c.Cost = Me.Cost
        c.Total_Cost_NR = Me.Total_Cost_NR
        c.Activity_Type_TX = Me.Activity_Type_TX
        ' The copied ID means the clone and its source report the same PkId.
        c.Inventory_In_ID = Me.Inventory_In_ID
        c.Mod_DT = Me.Mod_DT
        c.Dept_ID = Me.Dept_ID
        c.Dept_Name_TX = Me.Dept_Name_TX
        c.Category_ID = Me.Category_ID
        c.Category_Name_TX = Me.Category_Name_TX
        c.Sub_Category_ID = Me.Sub_Category_ID
        c.Sub_Category_Name_TX = Me.Sub_Category_Name_TX


        ' The clone is not attached to any collection here; the caller decides where it goes.
        Return c

    End Function

#End Region 'GetClone

End Class
