''' <summary>
''' One row of the warehouse items with expiration report. Each column is held three times: the
''' current value, an Old copy taken by BeginEdit for CancelEdit, and an Org copy taken by
''' AcceptChanges for the Original properties. A new column has to be added to all three sets, to
''' the full constructor, and to AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and
''' GetClone.
''' </summary>
Public Class V_WarehouseItemsWithExpirationReport
    Inherits GalriVik.BaseBizDataObject

#Region " Fields "
    ''' <summary>
    ''' DtoGUID links this object to its transfer objects. GetDto copies it out, LoadDataFromDto
    ''' takes it in, and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Set by LoadDataFromDto to the dto it is given and by GetDto to the dto it builds. GetDto
    ''' then returns this same reference.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_WarehouseItemsWithExpirationReport
    ''' <summary>
    ''' Friend, so code elsewhere in the assembly can set it without going through the property.
    ''' CancelEdit uses it to remove a new row.
    ''' </summary>
    Friend m_ParentList As V_WarehouseItemsWithExpirationReportCollection
    ''' <summary>
    ''' The current values, one field per report column. The public properties read and write these
    ''' fields, and the full constructor fills them directly. BeginEdit and AcceptChanges copy them
    ''' out, and CancelEdit restores them from the Old set. An empty Nullable and a String holding
    ''' Nothing are the two empty states the setters test for.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Mfg_Name_TX As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Default_Vendor_YN As String
    Private m_VendorPartNo As String
    ''' <summary>
    ''' The expiration date is a full Date, time of day and Kind included. Each of its three copies
    ''' is assigned whole, so a snapshot or original keeps both.
    ''' </summary>
    Private m_Product_Exp_DT As Nullable(Of Date)
    Private m_Warehouse_Name_TX As String
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Location_ID As Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Current_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Shelf_Location_ID is the only _ID column held as a String rather than a Nullable(Of
    ''' Decimal). Its current, Old and Org copies all keep it as text, so a value such as "007" is
    ''' never turned into a number.
    ''' </summary>
    Private m_Shelf_Location_ID As String
    Private m_Shelf_Location_Name_TX As String
    Private m_Inventory As Nullable(Of Decimal)
    Private m_Value_NR As Nullable(Of Decimal)
    Private m_UPC_TX As String
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Location_Qty_NR As Nullable(Of Decimal)
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The Old fields hold the snapshot taken by BeginEdit and are read only by CancelEdit.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' BeginEdit fills every field of this set in one block, and CancelEdit copies every one back.
    ''' A column left out here would keep its edited value after a cancel, while the other columns
    ''' were put back.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldMfg_Name_TX As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldDefault_Vendor_YN As String
    Private m_OldVendorPartNo As String
    ''' <summary>
    ''' The snapshot of the date keeps its Kind as well as its ticks. A cancel therefore restores
    ''' the exact Date that was held before the edit, even where the setter would have treated
    ''' another Kind as equal.
    ''' </summary>
    Private m_OldProduct_Exp_DT As Nullable(Of Date)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Location_ID As Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldReg_Price_NR As Nullable(Of Decimal)
    Private m_OldCurrent_Price_NR As Nullable(Of Decimal)
    Private m_OldShelf_Location_ID As String
    Private m_OldShelf_Location_Name_TX As String
    Private m_OldInventory As Nullable(Of Decimal)
    Private m_OldValue_NR As Nullable(Of Decimal)
    Private m_OldUPC_TX As String
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldLocation_Qty_NR As Nullable(Of Decimal)
    Private m_OldCase_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The Org fields are written only by AcceptChanges and read only by the Original properties.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A column left out of this set would make its Original property keep returning the default
    ''' value after every AcceptChanges. The other Original properties would move on with each
    ''' accept.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgCategory_Name_TX As String
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgMfg_Name_TX As String
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgVendor_Name_TX As String
    Private m_OrgDefault_Vendor_YN As String
    Private m_OrgVendorPartNo As String
    Private m_OrgProduct_Exp_DT As Nullable(Of Date)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Location_ID As Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgReg_Price_NR As Nullable(Of Decimal)
    Private m_OrgCurrent_Price_NR As Nullable(Of Decimal)
    Private m_OrgShelf_Location_ID As String
    Private m_OrgShelf_Location_Name_TX As String
    Private m_OrgInventory As Nullable(Of Decimal)
    Private m_OrgValue_NR As Nullable(Of Decimal)
    Private m_OrgUPC_TX As String
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgLocation_Qty_NR As Nullable(Of Decimal)
    Private m_OrgCase_Qty_NR As Nullable(Of Decimal)
#End Region
#Region " Constructors "
    ''' <summary>
    ''' GetClone builds its copy through this constructor, so every clone goes through LoadNew
    ''' before its values are set.
    ''' </summary>
    Public Sub New()
        ' MyBase.New must be the first statement in the constructor, so the base constructor
        ' always completes before LoadNew runs on this object.
        MyBase.New()
        ' GetClone assigns its copied values through an object initializer, which runs only after
        ' this constructor returns. Whatever LoadNew leaves in a field is therefore replaced
        ' wherever the setter for that column finds a change.
        LoadNew()
    End Sub
    ''' <summary>
    ''' Fills the fields directly, so no change notices are raised. Unlike New(), this constructor
    ''' does not call LoadNew. The Original values stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nDept_ID As Nullable(Of Decimal), ByVal nDept_Name_TX As String, ByVal nCategory_ID As Nullable(Of Decimal), ByVal nCategory_Name_TX As String, ByVal nMfg_ID As Nullable(Of Decimal), ByVal nMfg_Name_TX As String, ByVal nVendor_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nDefault_Vendor_YN As String, ByVal nVendorPartNo As String, ByVal nProduct_Exp_DT As Nullable(Of Date), ByVal nWarehouse_Name_TX As String, ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Location_ID As Nullable(Of Decimal), ByVal nLocation_Name_TX As String, ByVal nQty_NR As Nullable(Of Decimal), ByVal nReg_Price_NR As Nullable(Of Decimal), ByVal nCurrent_Price_NR As Nullable(Of Decimal), ByVal nShelf_Location_ID As String, ByVal nShelf_Location_Name_TX As String, ByVal nInventory As Nullable(Of Decimal), ByVal nValue_NR As Nullable(Of Decimal), ByVal nUPC_TX As String, ByVal nCost_NR As Nullable(Of Decimal), ByVal nLocation_Qty_NR As Nullable(Of Decimal), ByVal nCase_Qty_NR As Nullable(Of Decimal))
        ' No MyBase.New is written here, so the base class's parameterless constructor runs
        ' implicitly before this line. These assignments bypass the setters and their empty-value
        ' rules. Passing "" for nName_TX stores "", whereas the Name_TX setter would keep Nothing
        ' if the field already held Nothing.
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Dept_ID = nDept_ID
        m_Dept_Name_TX = nDept_Name_TX
        m_Category_ID = nCategory_ID
        m_Category_Name_TX = nCategory_Name_TX
        m_Mfg_ID = nMfg_ID
        m_Mfg_Name_TX = nMfg_Name_TX
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Default_Vendor_YN = nDefault_Vendor_YN
        m_VendorPartNo = nVendorPartNo
        m_Product_Exp_DT = nProduct_Exp_DT
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Location_ID = nWarehouse_Location_ID
        m_Location_Name_TX = nLocation_Name_TX
        ' Numbers are stored exactly as given, with no range or sign check. A negative nQty_NR or
        ' a zero nCost_NR is kept as it is.
        m_Qty_NR = nQty_NR
        m_Reg_Price_NR = nReg_Price_NR
        m_Current_Price_NR = nCurrent_Price_NR
        m_Shelf_Location_ID = nShelf_Location_ID
        m_Shelf_Location_Name_TX = nShelf_Location_Name_TX
        m_Inventory = nInventory
        m_Value_NR = nValue_NR
        m_UPC_TX = nUPC_TX
        m_Cost_NR = nCost_NR
        m_Location_Qty_NR = nLocation_Qty_NR
        m_Case_Qty_NR = nCase_Qty_NR
    End Sub
#End Region
#Region " Data Load "
    ''' <summary>
    ''' Setting this raises no change notice and does not add the object to the list. CancelEdit
    ''' only removes from whatever list is stored here.
    ''' </summary>
    Public Property ParentList() As V_WarehouseItemsWithExpirationReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_WarehouseItemsWithExpirationReportCollection)
            ' Only the reference changes. The object is not taken out of any list it was in
            ' before, and a later CancelEdit on a new object removes it only from the list stored
            ' last.
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Copies the current values into the Org fields, which back the Original properties, and then
    ''' calls the base AcceptChanges. The copy comes first, so the originals already match the
    ''' current values when the base method runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Every current field is copied over its Org field, changed or not. For example, if Qty_NR
        ' is loaded as 5 and then set to 8, this call makes OriginalQty_NR return 8. This override
        ' leaves the Old snapshot alone, so if an edit is still open, a later CancelEdit restores
        ' the values from before BeginEdit, and those may differ from the new originals.
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgMfg_Name_TX = m_Mfg_Name_TX
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgQty_NR = m_Qty_NR
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgCurrent_Price_NR = m_Current_Price_NR
        m_OrgShelf_Location_ID = m_Shelf_Location_ID
        m_OrgShelf_Location_Name_TX = m_Shelf_Location_Name_TX
        m_OrgInventory = m_Inventory
        m_OrgValue_NR = m_Value_NR
        m_OrgUPC_TX = m_UPC_TX
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_Qty_NR = m_Location_Qty_NR
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        ' The Org fields are written before this call. If the base AcceptChanges throws, the
        ' originals have already moved to the current values.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' BeginEdit, CancelEdit and AcceptChanges work on separate copies. BeginEdit writes only the
    ''' Old set, CancelEdit reads only the Old set, and AcceptChanges writes only the Org set.
    ''' m_Editing is the one flag shared by the first two.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The guard keeps the snapshot taken by the first BeginEdit. A second call while already
        ' editing leaves the Old values alone, so CancelEdit still returns to the state before the
        ' first call.
        If Not m_Editing Then
            ' A worked sequence: Qty_NR is 5 and BeginEdit stores 5. The setter changes it to 7,
            ' and a second BeginEdit skips this block. The setter then changes it to 9, and
            ' CancelEdit puts back 5, not 7.
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldMfg_Name_TX = m_Mfg_Name_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldDefault_Vendor_YN = m_Default_Vendor_YN
            m_OldVendorPartNo = m_VendorPartNo
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldQty_NR = m_Qty_NR
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldCurrent_Price_NR = m_Current_Price_NR
            m_OldShelf_Location_ID = m_Shelf_Location_ID
            m_OldShelf_Location_Name_TX = m_Shelf_Location_Name_TX
            m_OldInventory = m_Inventory
            m_OldValue_NR = m_Value_NR
            m_OldUPC_TX = m_UPC_TX
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_Qty_NR = m_Location_Qty_NR
            m_OldCase_Qty_NR = m_Case_Qty_NR
        End If
        ' Set even when already editing, so repeated calls change nothing but the flag.
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' The restore writes the fields directly, not through the properties, so no change notices
        ' are raised for the values put back.
        If m_Editing Then
            ' Without this guard, a CancelEdit with no open edit would copy the Old fields over
            ' the data. Those fields hold what the last BeginEdit stored, or empty values if
            ' BeginEdit never ran.
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Dept_ID = m_OldDept_ID
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Category_ID = m_OldCategory_ID
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Mfg_Name_TX = m_OldMfg_Name_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Default_Vendor_YN = m_OldDefault_Vendor_YN
            m_VendorPartNo = m_OldVendorPartNo
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Qty_NR = m_OldQty_NR
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Current_Price_NR = m_OldCurrent_Price_NR
            m_Shelf_Location_ID = m_OldShelf_Location_ID
            m_Shelf_Location_Name_TX = m_OldShelf_Location_Name_TX
            m_Inventory = m_OldInventory
            m_Value_NR = m_OldValue_NR
            m_UPC_TX = m_OldUPC_TX
            m_Cost_NR = m_OldCost_NR
            m_Location_Qty_NR = m_OldLocation_Qty_NR
            ' Every column is restored, including those not touched during the edit. For those
            ' columns the write changes nothing, because their current value already equals the
            ' snapshot.
            m_Case_Qty_NR = m_OldCase_Qty_NR
        End If
        ' This runs whether or not an edit was open. A new object that has a parent list is
        ' removed from it on any CancelEdit call, and m_Editing is cleared only after the removal.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' Remove is called on whatever list m_ParentList points to. Nothing here first checks
            ' that the list holds this object, and m_ParentList is not cleared afterwards.
            m_ParentList.Remove(Me)
        End If
        ' Cleared even when no edit was open, so the next BeginEdit always takes a fresh snapshot.
        m_Editing = False
    End Sub
#End Region
#Region " Public Properties "
    ''' <summary>
    ''' Unlike the data properties, this setter stores the value with no change notice and no
    ''' equality check.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            ' Rebuilding the Nullable from .Value gives the same result as returning the field.
            ' Nullable(Of Decimal) is a value type, so the caller receives its own copy either
            ' way. An empty field comes back as an empty Nullable rather than raising an error.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' VB's And evaluates both operands, which has no side effect here because both are
            ' HasValue reads. The first branch handles empty to value and the second handles value
            ' to empty. Both store the new value and notify without comparing.
            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                ' The notice carries the property name as a literal string. Renaming the property
                ' without editing this string would make the notice name a property that no longer
                ' exists.
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue And m_Item_ID.HasValue) Then
                ' The setter raises NotifyPropertyChanged only on a real change: Nothing to a
                ' value, a value to Nothing, or one value to a different one. Setting Nothing over
                ' Nothing falls through all three branches and does nothing.
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            ' The getter returns the stored reference as it is. Nothing comes back as Nothing and
            ' is not turned into "".
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same value here. Setting "" over Nothing,
            ' or Nothing over "", changes nothing and raises no notice, so the field keeps
            ' whichever of the two it already held.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                ' A worked sequence: the field holds Nothing and "abc" is set, which takes this
                ' branch, stores "abc" and notifies. Setting "" next takes the second branch,
                ' stores "" (not Nothing) and notifies. Setting Nothing after that matches no
                ' branch, so the field stays "".
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX)) Then
                ' String.Equals on two strings is ordinal and case-sensitive. Changing "abc" to
                ' "ABC" is a change and raises a notice, while identical text is ignored.
                If Not Value.Equals(m_Name_TX) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And Not m_Dept_ID.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And Not Value.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue And m_Dept_ID.HasValue) Then
                ' Nullable(Of Decimal).Equals compares the Decimal values numerically, so 10 and
                ' 10.00 count as equal. Setting 10.00 over a stored 10 raises no notice, and the
                ' field keeps 10 with its original scale.
                If Not Value.Equals(m_Dept_ID) Then
                    m_Dept_ID = Value
                    NotifyPropertyChanged("Dept_ID")
                End If
            End If
        End Set
    End Property
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            ' A single space is not empty to IsNullOrEmpty. Setting " " over Nothing takes this
            ' first branch and raises a notice, and no trimming is done anywhere in the setter.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Dept_Name_TX)) Then
                If Not Value.Equals(m_Dept_Name_TX) Then
                    m_Dept_Name_TX = Value
                    NotifyPropertyChanged("Dept_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Zero counts as a value. Setting 0 over an empty field takes this branch and
            ' notifies, and setting an empty Nullable over 0 takes the next one.
            If (Value.HasValue And Not m_Category_ID.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID.HasValue And Not Value.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue And m_Category_ID.HasValue) Then
                If Not Value.Equals(m_Category_ID) Then
                    m_Category_ID = Value
                    NotifyPropertyChanged("Category_ID")
                End If
            End If
        End Set
    End Property
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Category_Name_TX)) Then
                ' Every character takes part in the comparison. "abc" and "abc " differ, so the
                ' version with the trailing space is stored and a notice is raised.
                If Not Value.Equals(m_Category_Name_TX) Then
                    m_Category_Name_TX = Value
                    NotifyPropertyChanged("Category_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Each setter writes only its own field and raises one notice under its own name.
            ' Setting Mfg_ID never changes Mfg_Name_TX or any other column.
            If (Value.HasValue And Not m_Mfg_ID.HasValue) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (m_Mfg_ID.HasValue And Not Value.HasValue) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (Value.HasValue And m_Mfg_ID.HasValue) Then
                If Not Value.Equals(m_Mfg_ID) Then
                    m_Mfg_ID = Value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If
        End Set
    End Property
    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_Name_TX)) Then
                m_Mfg_Name_TX = Value
                NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Mfg_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Mfg_Name_TX = Value
                NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mfg_Name_TX)) Then
                ' String.Equals on two strings compares character codes. Text that looks the same
                ' but is encoded differently, such as a precomposed accented letter versus a
                ' letter plus a combining accent, counts as a change.
                If Not Value.Equals(m_Mfg_Name_TX) Then
                    m_Mfg_Name_TX = Value
                    NotifyPropertyChanged("Mfg_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The incoming Decimal is stored without rounding, so 3.14159 stays 3.14159. Only an
            ' exact numeric match in the third branch prevents the store.
            If (Value.HasValue And Not m_Vendor_ID.HasValue) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (m_Vendor_ID.HasValue And Not Value.HasValue) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (Value.HasValue And m_Vendor_ID.HasValue) Then
                If Not Value.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = Value
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            ' The setter leaves Vendor_ID alone. Keeping the vendor name and ID in step is up to
            ' the caller, for example LoadDataFromDto, which sets both from the same dto.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                If Not Value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = Value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal Value As String)
            ' No rule limits this column to particular letters, and any string is stored. Because
            ' the comparison is case-sensitive, "y" over "Y" counts as a change and raises a
            ' notice.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_Vendor_YN)) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Default_Vendor_YN) And String.IsNullOrEmpty(Value)) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Default_Vendor_YN)) Then
                If Not Value.Equals(m_Default_Vendor_YN) Then
                    m_Default_Vendor_YN = Value
                    NotifyPropertyChanged("Default_Vendor_YN")
                End If
            End If
        End Set
    End Property
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_VendorPartNo)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(Value)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_VendorPartNo)) Then
                ' Text that looks numeric is still compared as text, so "0012" over "12" is a
                ' change and the leading zeros are kept.
                If Not Value.Equals(m_VendorPartNo) Then
                    m_VendorPartNo = Value
                    NotifyPropertyChanged("VendorPartNo")
                End If
            End If
        End Set
    End Property
    Public Property Product_Exp_DT() As Nullable(Of Date)
        Get
            If Not m_Product_Exp_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Product_Exp_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Time of day is part of the value. The same calendar day at a different time takes
            ' the third branch, compares unequal, and is stored with a notice.
            If (Value.HasValue And Not m_Product_Exp_DT.HasValue) Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf (m_Product_Exp_DT.HasValue And Not Value.HasValue) Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf (Value.HasValue And m_Product_Exp_DT.HasValue) Then
                ' Date equality compares ticks only and ignores DateTimeKind. A date that differs
                ' from the stored one only in Kind is treated as unchanged, and the stored Kind is
                ' kept.
                If Not Value.Equals(m_Product_Exp_DT) Then
                    m_Product_Exp_DT = Value
                    NotifyPropertyChanged("Product_Exp_DT")
                End If
            End If
        End Set
    End Property
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            ' The same string rules apply here. Setting Warehouse_ID does not fill or clear this
            ' name, and the name does not change the ID.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                If Not Value.Equals(m_Warehouse_Name_TX) Then
                    m_Warehouse_Name_TX = Value
                    NotifyPropertyChanged("Warehouse_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And Not m_Warehouse_ID.HasValue) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID.HasValue And Not Value.HasValue) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Value.HasValue And m_Warehouse_ID.HasValue) Then
                ' The equality test is numeric, as for the other Decimal columns. For example, 4
                ' over 4.0 is ignored, while 4 over 5 is stored with a notice.
                If Not Value.Equals(m_Warehouse_ID) Then
                    m_Warehouse_ID = Value
                    NotifyPropertyChanged("Warehouse_ID")
                End If
            End If
        End Set
    End Property
    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            If Not m_Warehouse_Location_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_Location_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' An empty Nullable is the only value that clears this column. Setting 0 stores 0 and
            ' is a real value, not a clear.
            If (Value.HasValue And Not m_Warehouse_Location_ID.HasValue) Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf (m_Warehouse_Location_ID.HasValue And Not Value.HasValue) Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf (Value.HasValue And m_Warehouse_Location_ID.HasValue) Then
                If Not Value.Equals(m_Warehouse_Location_ID) Then
                    m_Warehouse_Location_ID = Value
                    NotifyPropertyChanged("Warehouse_Location_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The location name follows the string rules. Clearing it with "" stores "" rather than
    ''' Nothing when the field held text before.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Location_Name_TX)) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Location_Name_TX)) Then
                If Not Value.Equals(m_Location_Name_TX) Then
                    m_Location_Name_TX = Value
                    NotifyPropertyChanged("Location_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Quantities are Decimal with no range check, so 2.5 or -3 is stored as given.
            If (Value.HasValue And Not m_Qty_NR.HasValue) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf (m_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf (Value.HasValue And m_Qty_NR.HasValue) Then
                If Not Value.Equals(m_Qty_NR) Then
                    m_Qty_NR = Value
                    NotifyPropertyChanged("Qty_NR")
                End If
            End If
        End Set
    End Property
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Price_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Reg_Price_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' A price follows the same three-branch rule. For example, a stored 1.99 and a new
            ' 1.990 compare equal, so no notice is raised and 1.99 is kept.
            If (Value.HasValue And Not m_Reg_Price_NR.HasValue) Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (m_Reg_Price_NR.HasValue And Not Value.HasValue) Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (Value.HasValue And m_Reg_Price_NR.HasValue) Then
                If Not Value.Equals(m_Reg_Price_NR) Then
                    m_Reg_Price_NR = Value
                    NotifyPropertyChanged("Reg_Price_NR")
                End If
            End If
        End Set
    End Property
    Public Property Current_Price_NR() As Nullable(Of Decimal)
        Get
            If Not m_Current_Price_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Current_Price_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' No rule ties Current_Price_NR to Reg_Price_NR. Either one can be set, raised or
            ' cleared without the other changing.
            If (Value.HasValue And Not m_Current_Price_NR.HasValue) Then
                m_Current_Price_NR = Value
                NotifyPropertyChanged("Current_Price_NR")
            ElseIf (m_Current_Price_NR.HasValue And Not Value.HasValue) Then
                m_Current_Price_NR = Value
                NotifyPropertyChanged("Current_Price_NR")
            ElseIf (Value.HasValue And m_Current_Price_NR.HasValue) Then
                If Not Value.Equals(m_Current_Price_NR) Then
                    m_Current_Price_NR = Value
                    NotifyPropertyChanged("Current_Price_NR")
                End If
            End If
        End Set
    End Property
    Public Property Shelf_Location_ID() As String
        Get
            Return m_Shelf_Location_ID
        End Get
        Set(ByVal Value As String)
            ' Unlike the other _ID properties this one is a String, so it follows the string
            ' rules: Nothing and "" are not told apart, and comparison is case-sensitive.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Location_ID)) Then
                m_Shelf_Location_ID = Value
                NotifyPropertyChanged("Shelf_Location_ID")
            ElseIf (Not String.IsNullOrEmpty(m_Shelf_Location_ID) And String.IsNullOrEmpty(Value)) Then
                m_Shelf_Location_ID = Value
                NotifyPropertyChanged("Shelf_Location_ID")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Shelf_Location_ID)) Then
                ' Because this ID is text, "7" and "007" differ. Setting one over the other is
                ' stored with a notice.
                If Not Value.Equals(m_Shelf_Location_ID) Then
                    m_Shelf_Location_ID = Value
                    NotifyPropertyChanged("Shelf_Location_ID")
                End If
            End If
        End Set
    End Property
    Public Property Shelf_Location_Name_TX() As String
        Get
            Return m_Shelf_Location_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Location_Name_TX)) Then
                m_Shelf_Location_Name_TX = Value
                NotifyPropertyChanged("Shelf_Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Shelf_Location_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Shelf_Location_Name_TX = Value
                NotifyPropertyChanged("Shelf_Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Shelf_Location_Name_TX)) Then
                ' The name is kept apart from Shelf_Location_ID. Changing either one leaves the
                ' other as it was.
                If Not Value.Equals(m_Shelf_Location_Name_TX) Then
                    m_Shelf_Location_Name_TX = Value
                    NotifyPropertyChanged("Shelf_Location_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Inventory() As Nullable(Of Decimal)
        Get
            If Not m_Inventory.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Inventory.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Inventory, Qty_NR and Location_Qty_NR are separate columns. A change to one leaves
            ' the others untouched.
            If (Value.HasValue And Not m_Inventory.HasValue) Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf (m_Inventory.HasValue And Not Value.HasValue) Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf (Value.HasValue And m_Inventory.HasValue) Then
                If Not Value.Equals(m_Inventory) Then
                    m_Inventory = Value
                    NotifyPropertyChanged("Inventory")
                End If
            End If
        End Set
    End Property
    Public Property Value_NR() As Nullable(Of Decimal)
        Get
            If Not m_Value_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Value_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Value_NR is stored as given, not computed from Cost_NR or a quantity. Changing
            ' Cost_NR leaves Value_NR unchanged.
            If (Value.HasValue And Not m_Value_NR.HasValue) Then
                m_Value_NR = Value
                NotifyPropertyChanged("Value_NR")
            ElseIf (m_Value_NR.HasValue And Not Value.HasValue) Then
                m_Value_NR = Value
                NotifyPropertyChanged("Value_NR")
            ElseIf (Value.HasValue And m_Value_NR.HasValue) Then
                If Not Value.Equals(m_Value_NR) Then
                    m_Value_NR = Value
                    NotifyPropertyChanged("Value_NR")
                End If
            End If
        End Set
    End Property
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            ' UPC_TX is held as text, so leading zeros survive. Under the case-sensitive
            ' comparison, "012" and "12" are different values.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_UPC_TX)) Then
                If Not Value.Equals(m_UPC_TX) Then
                    m_UPC_TX = Value
                    NotifyPropertyChanged("UPC_TX")
                End If
            End If
        End Set
    End Property
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And Not m_Cost_NR.HasValue) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (m_Cost_NR.HasValue And Not Value.HasValue) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (Value.HasValue And m_Cost_NR.HasValue) Then
                ' A stored cost of 0 and a new cost of 0.00 compare equal here, so the field keeps
                ' 0 and no notice is raised.
                If Not Value.Equals(m_Cost_NR) Then
                    m_Cost_NR = Value
                    NotifyPropertyChanged("Cost_NR")
                End If
            End If
        End Set
    End Property
    Public Property Location_Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Location_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Location_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And Not m_Location_Qty_NR.HasValue) Then
                m_Location_Qty_NR = Value
                NotifyPropertyChanged("Location_Qty_NR")
            ElseIf (m_Location_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Location_Qty_NR = Value
                NotifyPropertyChanged("Location_Qty_NR")
            ElseIf (Value.HasValue And m_Location_Qty_NR.HasValue) Then
                ' A value of 0 is stored as a value, and a quantity cleared through an empty
                ' Nullable becomes empty rather than 0.
                If Not Value.Equals(m_Location_Qty_NR) Then
                    m_Location_Qty_NR = Value
                    NotifyPropertyChanged("Location_Qty_NR")
                End If
            End If
        End Set
    End Property
    Public Property Case_Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Case_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Case_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And Not m_Case_Qty_NR.HasValue) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (m_Case_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (Value.HasValue And m_Case_Qty_NR.HasValue) Then
                ' Case_Qty_NR is the last column in every copy list: the constructor,
                ' AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone. A
                ' new column is added alongside it in each of these.
                If Not Value.Equals(m_Case_Qty_NR) Then
                    m_Case_Qty_NR = Value
                    NotifyPropertyChanged("Case_Qty_NR")
                End If
            End If
        End Set
    End Property
#End Region
#Region " Original Values "
    ''' <summary>
    ''' Returns the value recorded by the last AcceptChanges. BeginEdit, CancelEdit and the property
    ''' setters never change it.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            ' A worked example: LoadDataFromDto with Item_ID 12 and Accept True, then Item_ID set
            ' to 15. Item_ID then returns 15 and OriginalItem_ID returns 12, until the next
            ' AcceptChanges moves it to 15.
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Name_TX() As String
        Get
            Return m_OrgMfg_Name_TX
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
    Public ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return m_OrgDefault_Vendor_YN
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Exp_DT() As Nullable(Of Date)
        Get
            ' The stored Date is returned whole, with its time of day and Kind, as the last
            ' AcceptChanges copied it.
            Return m_OrgProduct_Exp_DT
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            ' Comparing Qty_NR with OriginalQty_NR shows whether this column moved since the last
            ' accept. For example, Qty_NR 8 against OriginalQty_NR 5 means it did.
            Return m_OrgQty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalShelf_Location_ID() As String
        Get
            ' The original shelf location ID is returned as text, exactly as stored, with Nothing
            ' and "" kept apart.
            Return m_OrgShelf_Location_ID
        End Get
    End Property
    Public ReadOnly Property OriginalShelf_Location_Name_TX() As String
        Get
            Return m_OrgShelf_Location_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalInventory() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory
        End Get
    End Property
    Public ReadOnly Property OriginalValue_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgValue_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgLocation_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCase_Qty_NR() As Nullable(Of Decimal)
        Get
            ' Returns the Case_Qty_NR copied by the last AcceptChanges. For example, a value of 12
            ' accepted and then changed to 24 still reads 12 here until the next accept.
            Return m_OrgCase_Qty_NR
        End Get
    End Property
#End Region
#Region " Public Read-Only Properties "
    ''' <summary>
    ''' This report row has no key of its own, so PkId is always Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region
#Region " DTO "
    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_WarehouseItemsWithExpirationReport)
        ' Accept is True, so after the load the Org fields are overwritten with the loaded values.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Loads a transfer object through the public setters, so each field follows the change rules
    ''' of its property. Equal values, and "" over Nothing for strings, leave the field as it was.
    ''' dto must not be Nothing: reading dto.DtoGUID would throw after StartDataLoad has run and
    ''' before EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_WarehouseItemsWithExpirationReport, ByVal Accept As Boolean)
        ' StartDataLoad is called before the first setter and EndDataLoad after the last. Every
        ' notice the setters raise during the load therefore falls between the two calls.
        StartDataLoad()
        ' Keeps a reference to the given dto. The next GetDto call replaces it with a new object.
        m_Dto = dto

        ' DtoGUID is taken from the dto, so this object carries the same transfer identity. GetDto
        ' later copies that identity out again.
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto, but IsInserted and HasChanges are not read from it.
        ' GetDto derives those two flags from this object's own state.
        IsDeleted = dto.IsDeleted
        ' An empty dto column clears a column this object already holds. For example, a stored
        ' Item_ID of 12 and an empty dto Item_ID take the setter's second branch, store the empty
        ' value and notify. A stored Name_TX of Nothing and a dto Name_TX of "" match no branch,
        ' so the field stays Nothing.
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Dept_ID = dto.Dept_ID
        Dept_Name_TX = dto.Dept_Name_TX
        Category_ID = dto.Category_ID
        Category_Name_TX = dto.Category_Name_TX
        Mfg_ID = dto.Mfg_ID
        Mfg_Name_TX = dto.Mfg_Name_TX
        Vendor_ID = dto.Vendor_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Default_Vendor_YN = dto.Default_Vendor_YN
        VendorPartNo = dto.VendorPartNo
        Product_Exp_DT = dto.Product_Exp_DT
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        Warehouse_ID = dto.Warehouse_ID
        Warehouse_Location_ID = dto.Warehouse_Location_ID
        Location_Name_TX = dto.Location_Name_TX
        Qty_NR = dto.Qty_NR
        Reg_Price_NR = dto.Reg_Price_NR
        Current_Price_NR = dto.Current_Price_NR
        Shelf_Location_ID = dto.Shelf_Location_ID
        Shelf_Location_Name_TX = dto.Shelf_Location_Name_TX
        Inventory = dto.Inventory
        Value_NR = dto.Value_NR
        UPC_TX = dto.UPC_TX
        Cost_NR = dto.Cost_NR
        Location_Qty_NR = dto.Location_Qty_NR
        Case_Qty_NR = dto.Case_Qty_NR

        ' EndDataLoad comes after the last column is set. A new column's setter call must go above
        ' it to stay inside the load.
        EndDataLoad()
        ' AcceptChanges runs only after EndDataLoad, so the loaded values become the originals
        ' once the load is closed. With Accept False, the Original values keep what the last
        ' AcceptChanges stored.
        If Accept Then
            ' This calls this class's own AcceptChanges override. The Org fields take the loaded
            ' values first, and then the base method runs.
            AcceptChanges()
        End If
        ' Child transfer objects are loaded last, after this object's own values and, when asked,
        ' its originals are set.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new transfer object on every call and stores it in m_Dto, replacing any dto kept by
    ''' LoadDataFromDto or an earlier call.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_WarehouseItemsWithExpirationReport
        ' Each call creates a new dto, so two calls return two separate objects. Only the latest
        ' one stays in m_Dto.
        m_Dto = New PosCommon.dtoV_WarehouseItemsWithExpirationReport
        ' The DtoGUID goes out unchanged. A dto passed back through LoadDataFromDto therefore
        ' carries the same identity as this object.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' At most one of the two flags is set. An inserted object reports only IsInserted, even if
        ' it was changed afterwards. A row that is neither inserted nor changed gets neither flag
        ' set here.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters. An empty Nullable column goes out empty, and
        ' strings go out as stored, with Nothing and "" still kept apart.
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Category_ID = Category_ID
        m_Dto.Category_Name_TX = Category_Name_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Mfg_Name_TX = Mfg_Name_TX
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Default_Vendor_YN = Default_Vendor_YN
        m_Dto.VendorPartNo = VendorPartNo
        m_Dto.Product_Exp_DT = Product_Exp_DT
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Location_ID = Warehouse_Location_ID
        m_Dto.Location_Name_TX = Location_Name_TX
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Reg_Price_NR = Reg_Price_NR
        m_Dto.Current_Price_NR = Current_Price_NR
        m_Dto.Shelf_Location_ID = Shelf_Location_ID
        m_Dto.Shelf_Location_Name_TX = Shelf_Location_Name_TX
        m_Dto.Inventory = Inventory
        m_Dto.Value_NR = Value_NR
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Location_Qty_NR = Location_Qty_NR
        m_Dto.Case_Qty_NR = Case_Qty_NR

        ' GetChildDtos runs after m_Dto holds the new object and all its fields are filled.
        GetChildDtos()
        ' Returns the reference just stored in m_Dto, after GetChildDtos has run.
        Return m_Dto
    End Function
    ''' <summary>
    ''' The copy gets a fresh DtoGUID, so it does not share transfer identity with this object.
    ''' IsDeleted, the parent list, the edit state and the Original values are not copied. The
    ''' values are set through the setters after New() has run LoadNew.
    ''' </summary>
    Public Function GetClone() As V_WarehouseItemsWithExpirationReport
        ' The setters run on the new object in the order written. A source string of "" is copied
        ' only if the clone's field is non-empty at that moment, so the clone can hold Nothing
        ' where this object holds "". A source Qty_NR of 5 gives the clone Qty_NR 5. The clone's
        ' Original values are whatever New() left, not this object's originals.
        Return New V_WarehouseItemsWithExpirationReport With {.DtoGUID = Guid.NewGuid, .Item_ID = Item_ID, .Name_TX = Name_TX, .Dept_ID = Dept_ID, .Dept_Name_TX = Dept_Name_TX, .Category_ID = Category_ID, .Category_Name_TX = Category_Name_TX, .Mfg_ID = Mfg_ID, .Mfg_Name_TX = Mfg_Name_TX, .Vendor_ID = Vendor_ID, .Vendor_Name_TX = Vendor_Name_TX, .Default_Vendor_YN = Default_Vendor_YN, .VendorPartNo = VendorPartNo, .Product_Exp_DT = Product_Exp_DT, .Warehouse_Name_TX = Warehouse_Name_TX, .Warehouse_ID = Warehouse_ID, .Warehouse_Location_ID = Warehouse_Location_ID, .Location_Name_TX = Location_Name_TX, .Qty_NR = Qty_NR, .Reg_Price_NR = Reg_Price_NR, .Current_Price_NR = Current_Price_NR, .Shelf_Location_ID = Shelf_Location_ID, .Shelf_Location_Name_TX = Shelf_Location_Name_TX, .Inventory = Inventory, .Value_NR = Value_NR, .UPC_TX = UPC_TX, .Cost_NR = Cost_NR, .Location_Qty_NR = Location_Qty_NR, .Case_Qty_NR = Case_Qty_NR}
    End Function
#End Region
End Class
