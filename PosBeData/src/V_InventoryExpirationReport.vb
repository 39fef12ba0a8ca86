' Carries one row of an inventory expiration listing as a bindable business object: item,
' department, category, manufacturer, vendor, expiry date, warehouse location, quantities and
' prices, moved to and from a PosCommon.dtoV_InventoryExpirationReport. Each column has three
' private copies: the live value, an Old copy taken by BeginEdit for rollback, and an Org copy
' taken by AcceptChanges and exposed through the Original properties. LoadDataFromDto fills the
' live values through the change-detecting setters and by default accepts them. GetDto builds a
' fresh dto from the live values plus the insert and change flags. CancelEdit can only roll back
' after BeginEdit, and the Original values stay Nothing until AcceptChanges has run once.
Imports System
Imports System.ComponentModel
Imports GalriVik

Public Class V_InventoryExpirationReport
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Identity carried to and from the dto; its setter has no change check, and GetClone gives
    ''' each clone a new value so it does not share the source's identity.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto loaded or built; LoadDataFromDto keeps the caller's instance here, and each GetDto
    ''' call replaces it with a freshly created one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_InventoryExpirationReport
    ''' <summary>
    ''' Live column values start here and run through m_Location_Qty_NR. They are read and written
    ''' by the public properties, and CancelEdit writes them directly.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Mfg_Name_TX As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Default_Vendor_YN As String
    Private m_VendorPartNo As String
    Private m_Product_Exp_DT As System.Nullable(Of Date)
    Private m_Warehouse_Name_TX As String
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Qty_NR As System.Nullable(Of Decimal)
    Private m_Inventory As System.Nullable(Of Decimal)
    Private m_Value_NR As System.Nullable(Of Decimal)
    Private m_UPC_TX As String
    Private m_Reg_Price_NR As System.Nullable(Of Decimal)
    Private m_Current_Price_NR As System.Nullable(Of Decimal)
    Private m_Location_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Rollback copies, filled only by BeginEdit and read only by CancelEdit; they hold whatever
    ''' the first BeginEdit of an edit session saw.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_Name_TX As String
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldDefault_Vendor_YN As String
    Private m_OldVendorPartNo As String
    Private m_OldProduct_Exp_DT As System.Nullable(Of Date)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    Private m_OldQty_NR As System.Nullable(Of Decimal)
    Private m_OldInventory As System.Nullable(Of Decimal)
    Private m_OldValue_NR As System.Nullable(Of Decimal)
    Private m_OldUPC_TX As String
    Private m_OldReg_Price_NR As System.Nullable(Of Decimal)
    Private m_OldCurrent_Price_NR As System.Nullable(Of Decimal)
    Private m_OldLocation_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted copies, written only by AcceptChanges and read only by the Original properties;
    ''' setters and CancelEdit leave them alone.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_Name_TX As String
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Private m_OrgMfg_Name_TX As String
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgVendor_Name_TX As String
    Private m_OrgDefault_Vendor_YN As String
    Private m_OrgVendorPartNo As String
    Private m_OrgProduct_Exp_DT As System.Nullable(Of Date)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgQty_NR As System.Nullable(Of Decimal)
    Private m_OrgInventory As System.Nullable(Of Decimal)
    Private m_OrgValue_NR As System.Nullable(Of Decimal)
    Private m_OrgUPC_TX As String
    Private m_OrgReg_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgCurrent_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgLocation_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so code in the same assembly can link the row to its collection; CancelEdit uses it
    ''' to drop a new row that is cancelled.
    ''' </summary>
    Friend m_ParentList As V_InventoryExpirationReportCollection
    'Constructors
    Public Sub New()
        ' The current fields are not touched here, so every column of an object built this way
        ' reads Nothing until a setter or LoadDataFromDto fills it.
        LoadNew()
    End Sub
    ''' <summary>
    ''' Builds a fully populated row in one step, with one argument per column in the same order as
    ''' the fields.
    ''' </summary>
    Public Sub New(
                 ByVal nItem_ID As System.Nullable(Of Decimal) _
                , ByVal nName_TX As String _
                , ByVal nDept_ID As System.Nullable(Of Decimal) _
                , ByVal nDept_Name_TX As String _
                , ByVal nCategory_ID As System.Nullable(Of Decimal) _
                , ByVal nCategory_Name_TX As String _
                , ByVal nMfg_ID As System.Nullable(Of Decimal) _
                , ByVal nMfg_Name_TX As String _
                , ByVal nVendor_ID As System.Nullable(Of Decimal) _
                , ByVal nVendor_Name_TX As String _
                , ByVal nDefault_Vendor_YN As String _
                , ByVal nVendorPartNo As String _
                , ByVal nProduct_Exp_DT As System.Nullable(Of Date) _
                , ByVal nWarehouse_Name_TX As String _
                , ByVal nWarehouse_ID As System.Nullable(Of Decimal) _
                , ByVal nWarehouse_Location_ID As System.Nullable(Of Decimal) _
                , ByVal nLocation_Name_TX As String _
                , ByVal nQty_NR As System.Nullable(Of Decimal) _
                , ByVal nInventory As System.Nullable(Of Decimal) _
                , ByVal nValue_NR As System.Nullable(Of Decimal) _
                , ByVal nUPC_TX As String _
                , ByVal nReg_Price_NR As System.Nullable(Of Decimal) _
                , ByVal nCurrent_Price_NR As System.Nullable(Of Decimal) _
                , ByVal nLocation_Qty_NR As System.Nullable(Of Decimal)
                )
        MyBase.New()
        ' Assignments go straight to the fields, not through the properties, so no
        ' NotifyPropertyChanged call is made. The Org fields are not filled either, so every
        ' Original property returns Nothing until AcceptChanges runs.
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
        m_Qty_NR = nQty_NR
        m_Inventory = nInventory
        m_Value_NR = nValue_NR
        m_UPC_TX = nUPC_TX
        m_Reg_Price_NR = nReg_Price_NR
        m_Current_Price_NR = nCurrent_Price_NR
        m_Location_Qty_NR = nLocation_Qty_NR
    End Sub
    Public Property ParentList() As V_InventoryExpirationReportCollection
        Get
            ' Plain accessor with no change notification; CancelEdit reads the backing field
            ' directly rather than this property.
            Return m_ParentList
        End Get
        Set(ByVal value As V_InventoryExpirationReportCollection)
            m_ParentList = value
        End Set
    End Property
    'Methods
    Public Overrides Sub AcceptChanges()
        ' Copies every live value into its Org counterpart, so the Original properties afterwards
        ' report exactly what the row held at this moment. For example, Qty_NR 7 makes
        ' OriginalQty_NR 7 until the next acceptance.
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
        m_OrgInventory = m_Inventory
        m_OrgValue_NR = m_Value_NR
        m_OrgUPC_TX = m_UPC_TX
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgCurrent_Price_NR = m_Current_Price_NR
        m_OrgLocation_Qty_NR = m_Location_Qty_NR
        ' The base call comes after the Org copies, so any base logic running inside it already
        ' sees the accepted values in place.
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open. For example, Qty_NR is 5, BeginEdit
        ' runs, Qty_NR is set to 7, and BeginEdit runs again. The Old copy still holds 5, so
        ' CancelEdit returns to 5 rather than 7.
        If Not m_Editing Then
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
            m_OldInventory = m_Inventory
            m_OldValue_NR = m_Value_NR
            m_OldUPC_TX = m_UPC_TX
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldCurrent_Price_NR = m_Current_Price_NR
            m_OldLocation_Qty_NR = m_Location_Qty_NR
        End If
        ' Set after the snapshot in every case, so a repeated BeginEdit keeps the session open
        ' without refreshing the Old copies.
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' Restores only when BeginEdit opened a session; otherwise the Old fields may hold values
        ' from an earlier session, or Nothing. Fields are assigned directly, so no
        ' NotifyPropertyChanged is raised for the rolled-back values.
        If m_Editing Then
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
            m_Inventory = m_OldInventory
            m_Value_NR = m_OldValue_NR
            m_UPC_TX = m_OldUPC_TX
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Current_Price_NR = m_OldCurrent_Price_NR
            m_Location_Qty_NR = m_OldLocation_Qty_NR
        End If
        ' Runs whether or not an edit was open, so cancelling a new row that sits in a parent list
        ' always removes it from that list. With no parent list, the row is left as is.
        If m_NewObject And Me.m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a new snapshot of whatever values the row now
        ' holds.
        m_Editing = False
    End Sub
    'Public Properties
    Public Property DtoGUID As System.Guid
        Get
            ' Unlike the column properties, this has no change check and raises no notification
            ' when the GUID changes.
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable column pattern shared by all the ID, quantity, price and date properties below. The
    ''' getter hands back an equal Nullable, and the setter stores and notifies only when the value
    ''' really changes.
    ''' </summary>
    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            ' An unset field yields Nothing; a set field yields a new Nullable wrapping the same
            ' number, which is equal to the stored value.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' First branch: unset to set, for example Nothing to 12, stores 12 and notifies.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                ' Second branch: set to unset, for example 12 to Nothing, clears the field and
                ' notifies.
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso
                   Not value.Equals(m_Item_ID) Then
                ' Third branch: both set and unequal. Setting 12 over 12, or Nothing over Nothing,
                ' matches no branch and leaves the field and listeners untouched. Decimal equality
                ' ignores trailing zeros, so 12.0 over 12.00 is also skipped and the stored scale
                ' stays 12.00.
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String column pattern shared by all the text properties below. Nothing and the empty string
    ''' count as the same unset state, so only a move between unset and non-empty, or between two
    ''' different non-empty strings, is stored and notified.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Example: the field is Nothing and value is "" → no branch matches and the field
            ' stays Nothing. The field is "" and value is Nothing → it stays "". The exact empty
            ' form of an unset column is therefore not preserved.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' Setting "" or Nothing over "abc" stores the incoming empty form and notifies. A
                ' later read returns exactly that form.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso
                   Not value.Equals(m_Name_TX) Then
                ' String.Equals here is ordinal and case-sensitive, so "abc" to "ABC" counts as a
                ' change and is stored and notified.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable rules as Item_ID: only unset↔set or a different number is stored and notified.
    ''' </summary>
    Public Property Dept_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso
                   Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules as Name_TX; an empty incoming name over an unset one is ignored.
    ''' </summary>
    Public Property Dept_Name_TX As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso
                   Not value.Equals(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern.
    ''' </summary>
    Public Property Category_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso
                   Not value.Equals(m_Category_ID) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Name_TX string pattern.
    ''' </summary>
    Public Property Category_Name_TX As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category_Name_TX) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso
                   Not value.Equals(m_Category_Name_TX) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern.
    ''' </summary>
    Public Property Mfg_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso
                   Not value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Name_TX string pattern.
    ''' </summary>
    Public Property Mfg_Name_TX As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Name_TX) Then
                m_Mfg_Name_TX = value
                NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Mfg_Name_TX = value
                NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Name_TX) AndAlso
                   Not value.Equals(m_Mfg_Name_TX) Then
                m_Mfg_Name_TX = value
                NotifyPropertyChanged("Mfg_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern.
    ''' </summary>
    Public Property Vendor_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not value.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso
                   Not value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Name_TX string pattern.
    ''' </summary>
    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso
                   Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Compared ordinally like Name_TX, so "a" replacing "A" is stored and notified as a change.
    ''' </summary>
    Public Property Default_Vendor_YN As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_Vendor_YN) And String.IsNullOrEmpty(value) Then
                m_Default_Vendor_YN = value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso
                   Not value.Equals(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = value
                NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Compared character for character, so "AB-1" and "AB-1 " differ and a trailing space alone
    ''' causes a stored change and a notification.
    ''' </summary>
    Public Property VendorPartNo As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(value) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso
                   Not value.Equals(m_VendorPartNo) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-branch pattern over Nullable(Of Date).
    ''' </summary>
    Public Property Product_Exp_DT As System.Nullable(Of Date)
        Get
            If Not m_Product_Exp_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Product_Exp_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Product_Exp_DT.HasValue Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf m_Product_Exp_DT.HasValue And Not value.HasValue Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf value.HasValue AndAlso m_Product_Exp_DT.HasValue AndAlso
                   Not value.Equals(m_Product_Exp_DT) Then
                ' DateTime equality compares ticks only, so an incoming date with the same ticks
                ' but a different Kind is treated as equal and not stored.
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Name_TX string pattern.
    ''' </summary>
    Public Property Warehouse_Name_TX As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso
                   Not value.Equals(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern.
    ''' </summary>
    Public Property Warehouse_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Not value.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso
                   Not value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern.
    ''' </summary>
    Public Property Warehouse_Location_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Warehouse_Location_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Warehouse_Location_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Warehouse_Location_ID.HasValue Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf m_Warehouse_Location_ID.HasValue And Not value.HasValue Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf value.HasValue AndAlso m_Warehouse_Location_ID.HasValue AndAlso
                   Not value.Equals(m_Warehouse_Location_ID) Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Name_TX string pattern.
    ''' </summary>
    Public Property Location_Name_TX As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso
                   Not value.Equals(m_Location_Name_TX) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Zero is a real value here: setting 0 over Nothing stores 0 and notifies, and setting Nothing
    ''' over 0 clears it and notifies.
    ''' </summary>
    Public Property Qty_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Qty_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue And Not value.HasValue Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf value.HasValue AndAlso m_Qty_NR.HasValue AndAlso
                   Not value.Equals(m_Qty_NR) Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern; kept independently of Qty_NR and Location_Qty_NR, and
    ''' nothing in this class keeps them in step.
    ''' </summary>
    Public Property Inventory As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Inventory.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Inventory.HasValue Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            ElseIf m_Inventory.HasValue And Not value.HasValue Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            ElseIf value.HasValue AndAlso m_Inventory.HasValue AndAlso
                   Not value.Equals(m_Inventory) Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored exactly as supplied; nothing in this class derives it from the quantity or price
    ''' columns. Changing Qty_NR therefore leaves Value_NR as it was.
    ''' </summary>
    Public Property Value_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Value_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Value_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Value_NR.HasValue Then
                m_Value_NR = value
                NotifyPropertyChanged("Value_NR")
            ElseIf m_Value_NR.HasValue And Not value.HasValue Then
                m_Value_NR = value
                NotifyPropertyChanged("Value_NR")
            ElseIf value.HasValue AndAlso m_Value_NR.HasValue AndAlso
                   Not value.Equals(m_Value_NR) Then
                m_Value_NR = value
                NotifyPropertyChanged("Value_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Held as text, so "012" and "12" are different values and replacing one with the other is a
    ''' stored change.
    ''' </summary>
    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso
                   Not value.Equals(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern and is independent of Current_Price_NR.
    ''' </summary>
    Public Property Reg_Price_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Reg_Price_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Reg_Price_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Reg_Price_NR.HasValue Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf m_Reg_Price_NR.HasValue And Not value.HasValue Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso
                   Not value.Equals(m_Reg_Price_NR) Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Item_ID nullable pattern; setting it never touches Reg_Price_NR.
    ''' </summary>
    Public Property Current_Price_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Current_Price_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Current_Price_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Current_Price_NR.HasValue Then
                m_Current_Price_NR = value
                NotifyPropertyChanged("Current_Price_NR")
            ElseIf m_Current_Price_NR.HasValue And Not value.HasValue Then
                m_Current_Price_NR = value
                NotifyPropertyChanged("Current_Price_NR")
            ElseIf value.HasValue AndAlso m_Current_Price_NR.HasValue AndAlso
                   Not value.Equals(m_Current_Price_NR) Then
                m_Current_Price_NR = value
                NotifyPropertyChanged("Current_Price_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last of the live columns and follows the Item_ID nullable pattern. Like every column, it is
    ''' copied by AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Public Property Location_Qty_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Location_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Location_Qty_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Location_Qty_NR.HasValue Then
                m_Location_Qty_NR = value
                NotifyPropertyChanged("Location_Qty_NR")
            ElseIf m_Location_Qty_NR.HasValue And Not value.HasValue Then
                m_Location_Qty_NR = value
                NotifyPropertyChanged("Location_Qty_NR")
            ElseIf value.HasValue AndAlso m_Location_Qty_NR.HasValue AndAlso
                   Not value.Equals(m_Location_Qty_NR) Then
                m_Location_Qty_NR = value
                NotifyPropertyChanged("Location_Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Original properties from here on return the Org copies as they stand. They read Nothing
    ''' for a row that was never accepted, and they do not move when setters or CancelEdit change
    ''' the live values.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_TX As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_Name_TX As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Name_TX As String
        Get
            Return m_OrgMfg_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Vendor_YN As String
        Get
            Return m_OrgDefault_Vendor_YN
        End Get
    End Property
    ''' <summary>
    ''' Reflects VendorPartNo as of the last AcceptChanges, so comparing the two shows whether the
    ''' part number changed since then.
    ''' </summary>
    Public ReadOnly Property OriginalVendorPartNo As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Exp_DT As System.Nullable(Of Date)
        Get
            Return m_OrgProduct_Exp_DT
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Location_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_Name_TX As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' After LoadDataFromDto with Accept False, this keeps the earlier accepted quantity while
    ''' Qty_NR shows the loaded one.
    ''' </summary>
    Public ReadOnly Property OriginalQty_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalInventory As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory
        End Get
    End Property
    Public ReadOnly Property OriginalValue_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgValue_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgReg_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Price_NR
        End Get
    End Property
    ''' <summary>
    ''' Last Original property; like the rest, it is read-only and has no setter path except
    ''' AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalLocation_Qty_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgLocation_Qty_NR
        End Get
    End Property
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The row reports no key: every instance returns Nothing, so two rows cannot be told
            ' apart by PkId.
            Return Nothing
        End Get
    End Property
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryExpirationReport)
        ' Convenience overload that loads and then accepts, so the Original properties match the
        ' dto afterwards.
        LoadDataFromDto(dto, True)
    End Sub
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryExpirationReport, ByVal Accept As Boolean)
        ' The property assignments below are bracketed by StartDataLoad and EndDataLoad. A dto of
        ' Nothing throws at the first dto read, after StartDataLoad but before EndDataLoad is
        ' reached.
        Me.StartDataLoad()
        ' The caller's dto instance itself is kept, not a copy, until GetDto replaces it.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Assigned through the properties, so the setter rules apply. A dto value equal to the
        ' current one is skipped, and an empty string arriving over an unset column leaves it
        ' Nothing.
        Me.Item_ID = dto.Item_ID
        Me.Name_TX = dto.Name_TX
        Me.Dept_ID = dto.Dept_ID
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Category_ID = dto.Category_ID
        Me.Category_Name_TX = dto.Category_Name_TX
        Me.Mfg_ID = dto.Mfg_ID
        Me.Mfg_Name_TX = dto.Mfg_Name_TX
        Me.Vendor_ID = dto.Vendor_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Default_Vendor_YN = dto.Default_Vendor_YN
        Me.VendorPartNo = dto.VendorPartNo
        Me.Product_Exp_DT = dto.Product_Exp_DT
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Location_ID = dto.Warehouse_Location_ID
        Me.Location_Name_TX = dto.Location_Name_TX
        Me.Qty_NR = dto.Qty_NR
        Me.Inventory = dto.Inventory
        Me.Value_NR = dto.Value_NR
        Me.UPC_TX = dto.UPC_TX
        Me.Reg_Price_NR = dto.Reg_Price_NR
        Me.Current_Price_NR = dto.Current_Price_NR
        Me.Location_Qty_NR = dto.Location_Qty_NR
        Me.EndDataLoad()
        ' With Accept False the Org copies keep their earlier values, so the Original properties
        ' still show the previous accepted state next to the newly loaded one.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after the optional acceptance, whether Accept is True or False.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds the outgoing dto from the live values; each call creates a separate dto, so earlier
    ''' results are not updated later.
    ''' </summary>
    Public Overloads Function GetDto() As PosCommon.dtoV_InventoryExpirationReport
        ' Replacing m_Dto here means the dto kept from LoadDataFromDto is no longer referenced by
        ' this row after the first call.
        m_Dto = New PosCommon.dtoV_InventoryExpirationReport
        m_Dto.DtoGUID = Me.DtoGUID
        ' Copied on its own, so a row can be sent as deleted and also as inserted or changed.
        m_Dto.IsDeleted = IsDeleted
        ' Insert takes priority. An inserted row gets IsInserted True and HasChanges is not set by
        ' this code even if values changed. A row that is neither inserted nor changed leaves both
        ' flags untouched here.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        ' Values are read through the getters, so an unset column arrives in the dto as Nothing.
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Category_Name_TX = Me.Category_Name_TX
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Mfg_Name_TX = Me.Mfg_Name_TX
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN
        m_Dto.VendorPartNo = Me.VendorPartNo
        m_Dto.Product_Exp_DT = Me.Product_Exp_DT
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Location_ID = Me.Warehouse_Location_ID
        m_Dto.Location_Name_TX = Me.Location_Name_TX
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Inventory = Me.Inventory
        m_Dto.Value_NR = Me.Value_NR
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Reg_Price_NR = Me.Reg_Price_NR
        m_Dto.Current_Price_NR = Me.Current_Price_NR
        m_Dto.Location_Qty_NR = Me.Location_Qty_NR

        ' Called once m_Dto already points at the new, filled dto and before it is returned.
        GetChildDtos()

        Return m_Dto
    End Function
    ''' <summary>
    ''' Makes a new unlinked row with the same column values. It gets its own new DtoGUID and no
    ''' parent list, and its Org and Old copies are not carried over.
    ''' </summary>
    Public Function GetClone() As V_InventoryExpirationReport
        ' The clone is built with the parameterless constructor and then filled through the
        ' setters, so each non-empty value raises a notification on the clone. IsDeleted is not
        ' copied, and a column that is "" in the source stays Nothing in the clone.
        Return New V_InventoryExpirationReport With {.DtoGUID = System.Guid.NewGuid(), .Item_ID = Item_ID, .Name_TX = Name_TX, .Dept_ID = Dept_ID, .Dept_Name_TX = Dept_Name_TX, .Category_ID = Category_ID, .Category_Name_TX = Category_Name_TX, .Mfg_ID = Mfg_ID, .Mfg_Name_TX = Mfg_Name_TX, .Vendor_ID = Vendor_ID, .Vendor_Name_TX = Vendor_Name_TX, .Default_Vendor_YN = Default_Vendor_YN, .VendorPartNo = VendorPartNo, .Product_Exp_DT = Product_Exp_DT, .Warehouse_Name_TX = Warehouse_Name_TX, .Warehouse_ID = Warehouse_ID, .Warehouse_Location_ID = Warehouse_Location_ID, .Location_Name_TX = Location_Name_TX, .Qty_NR = Qty_NR, .Inventory = Inventory, .Value_NR = Value_NR, .UPC_TX = UPC_TX, .Reg_Price_NR = Reg_Price_NR, .Current_Price_NR = Current_Price_NR, .Location_Qty_NR = Location_Qty_NR}
    End Function
End Class
