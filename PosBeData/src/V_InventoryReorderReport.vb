' Holds one row of an inventory reorder report as an editable object with change tracking, and
' moves its values to and from a dtoV_InventoryReorderReport transfer object. Each of the eighteen
' values lives in three fields: the current value, an Old copy that BeginEdit takes and CancelEdit
' puts back, and an Org copy that AcceptChanges sets and the Original properties expose.
' LoadDataFromDto fills the current values through the property setters and by default then
' accepts them as originals. GetDto goes the other way and builds a fresh dto carrying state
' flags, and GetClone copies the current values into a new object under a new DtoGUID.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges, NotifyPropertyChanged and the
''' data-load and child-dto helpers used below come from BaseBizDataObject; this class adds the
''' report's fields and the three-copy bookkeeping for them.
''' </summary>
Public Class V_InventoryReorderReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity that travels with the dto: LoadDataFromDto takes it from the dto and GetDto writes
    ''' it back. GetClone gives each copy a freshly generated one, so a clone is not matched to its
    ''' source by this value.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ' Holds internal copy of the data contract class 
    Private m_Dto As dtoV_InventoryReorderReport

    ' Variables to hold property values
    Private m_UPC_TX As String
    ''' <summary>
    ''' Numeric values are Nullable so that "no value" stays distinct from zero; every object starts
    ''' with all of these empty and all strings Nothing until a constructor, setter or load fills
    ''' them.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_Name_TX As String
    Private m_Category_Name_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Name_TX As String
    Private m_Current_Inventory_NR As Nullable(Of Decimal)
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Min_Qty_NR As Nullable(Of Decimal)
    Private m_Max_Qty_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_VendorPartNo As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String

    ' Variables to hold previous values while editing
    Private m_OldUPC_TX As String
    ''' <summary>
    ''' Snapshot taken by BeginEdit and read only by CancelEdit; neither CancelEdit nor
    ''' AcceptChanges clears it, so between edits it may hold stale values that nothing reads.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_Name_TX As String
    Private m_OldCategory_Name_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldName_TX As String
    Private m_OldCurrent_Inventory_NR As Nullable(Of Decimal)
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldMin_Qty_NR As Nullable(Of Decimal)
    Private m_OldMax_Qty_NR As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String

    ' Variables for original values
    ' Declared Private so that value from database should not be changed outside object
    Private m_OrgUPC_TX As String
    ''' <summary>
    ''' Stay Nothing or empty until the first AcceptChanges, and are changed by nothing else, so
    ''' edits and CancelEdit never touch them.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_Name_TX As String
    Private m_OrgCategory_Name_TX As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgName_TX As String
    Private m_OrgCurrent_Inventory_NR As Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgMin_Qty_NR As Nullable(Of Decimal)
    Private m_OrgMax_Qty_NR As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgVendor_Name_TX As String

    ' Variables to old parent object or collection
    Friend m_ParentList As V_InventoryReorderReportCollection

    ''' <summary>
    ''' Leaves every value empty and runs the inherited LoadNew; GetClone builds its copies through
    ''' this constructor.
    ''' </summary>
    Public Sub New()
        ' This is used from child
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of going through the setters, so no NotifyPropertyChanged
    ''' call is made and the empty-string rule of the setters does not apply: passing "" for nUPC_TX
    ''' stores "", whereas the UPC_TX setter on a fresh object would leave Nothing. LoadNew is not
    ''' called and the Org copies stay empty.
    ''' </summary>
    Public Sub New(nUPC_TX As String, nItem_ID As Nullable(Of Decimal), nCategory_ID As Nullable(Of Decimal), nSub_Category_ID As Nullable(Of Decimal), nSub_Category_Name_TX As String, nCategory_Name_TX As String, nDept_ID As Nullable(Of Decimal), nDept_Name_TX As String, nName_TX As String, nCurrent_Inventory_NR As Nullable(Of Decimal), nWarehouse_ID As Nullable(Of Decimal), nWarehouse_Name_TX As String, nMin_Qty_NR As Nullable(Of Decimal), nMax_Qty_NR As Nullable(Of Decimal), nCost_NR As Nullable(Of Decimal), nVendorPartNo As String, nVendor_ID As Nullable(Of Decimal), nVendor_Name_TX As String)
        ' New with initial values
        m_UPC_TX = nUPC_TX
        m_Item_ID = nItem_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Sub_Category_Name_TX = nSub_Category_Name_TX
        m_Category_Name_TX = nCategory_Name_TX
        m_Dept_ID = nDept_ID
        m_Dept_Name_TX = nDept_Name_TX
        m_Name_TX = nName_TX
        m_Current_Inventory_NR = nCurrent_Inventory_NR
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Min_Qty_NR = nMin_Qty_NR
        m_Max_Qty_NR = nMax_Qty_NR
        m_Cost_NR = nCost_NR
        m_VendorPartNo = nVendorPartNo
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
    End Sub

    ''' <summary>
    ''' The collection CancelEdit removes a new object from; m_ParentList is also Friend, so it may
    ''' be set directly without this property.
    ''' </summary>
    Public Property ParentList As V_InventoryReorderReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_InventoryReorderReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline that the Original properties report, then lets the
    ''' base class finish its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Accept value for original variables
        m_OrgUPC_TX = m_UPC_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgSub_Category_Name_TX = m_Sub_Category_Name_TX
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgName_TX = m_Name_TX
        m_OrgCurrent_Inventory_NR = m_Current_Inventory_NR
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgMin_Qty_NR = m_Min_Qty_NR
        m_OrgMax_Qty_NR = m_Max_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit of an edit session takes the snapshot. Example: Cost_NR is 5,
    ''' BeginEdit, set it to 7, BeginEdit again, then CancelEdit: the value goes back to 5, not 7,
    ''' because the second call skipped the copy.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            ' Preserve previous value
            m_OldUPC_TX = m_UPC_TX
            m_OldItem_ID = m_Item_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldSub_Category_Name_TX = m_Sub_Category_Name_TX
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldName_TX = m_Name_TX
            m_OldCurrent_Inventory_NR = m_Current_Inventory_NR
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldMin_Qty_NR = m_Min_Qty_NR
            m_OldMax_Qty_NR = m_Max_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldVendorPartNo = m_VendorPartNo
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX

        End If
        ' Set on every call, even when already editing, so nested calls keep the session open
        ' until CancelEdit clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Puts back the values saved by BeginEdit and, for an object flagged as new, detaches it from
    ''' its parent collection.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Without a prior BeginEdit the current values are left as they are, since the Old fields
        ' may not belong to this session.
        If m_Editing Then
            ' Restore previous value
            m_UPC_TX = m_OldUPC_TX
            ' Restores by writing the fields directly, so no NotifyPropertyChanged call is made
            ' for values that change back.
            m_Item_ID = m_OldItem_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Sub_Category_Name_TX = m_OldSub_Category_Name_TX
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Dept_ID = m_OldDept_ID
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Name_TX = m_OldName_TX
            m_Current_Inventory_NR = m_OldCurrent_Inventory_NR
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Min_Qty_NR = m_OldMin_Qty_NR
            m_Max_Qty_NR = m_OldMax_Qty_NR
            m_Cost_NR = m_OldCost_NR
            m_VendorPartNo = m_OldVendorPartNo
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX

        End If


        ' This check sits outside the m_Editing block, so a new object is removed from ParentList
        ' even when CancelEdit is called without BeginEdit; with no parent set, nothing is
        ' removed.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                ' When this is a new object, it should be removed from parent collection
                m_ParentList.Remove(Me)
            End If
        End If

        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Plain get and set with no change notification, unlike the report values below.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' UPC (max 255) - Required.
    ''' </summary>

    Public Property UPC_TX() As String
        Get
            ' Returns the stored reference as is, which may be Nothing or "" depending on whether
            ' it came through the constructor or the setter.
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)

            ' The setter treats Nothing and "" alike and acts in three cases: empty to non-empty,
            ' non-empty to empty, and one non-empty value to a different one. Empty to empty falls
            ' through every branch, so setting "" on a field that holds Nothing keeps Nothing and
            ' sends no notification.
            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_UPC_TX)) Then
                ' value is Not null And property Is changing from null To value
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            Else
                If Not (String.IsNullOrEmpty(m_UPC_TX)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_UPC_TX = value
                    NotifyPropertyChanged("UPC_TX")
                Else
                    ' Both sides are non-empty here, and String.Equals compares ordinally and
                    ' case-sensitively: "abc" to "ABC" counts as a change and notifies, while
                    ' "abc" to "abc" does nothing.
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_UPC_TX) Then
                            m_UPC_TX = value
                            NotifyPropertyChanged("UPC_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Item ID - Required.
    ''' </summary>

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            ' Builds a new Nullable that holds no value when the field has none and otherwise
            ' holds the same Decimal, so the caller gets the same value the field holds.
            Dim result As Nullable(Of Decimal)
            If Not m_Item_ID.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' And evaluates both sides, which is harmless here because each side only reads
            ' HasValue.
            If (value.HasValue) And (Not m_Item_ID.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            Else
                If (m_Item_ID.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                Else
                    ' Nullable.Equals compares the Decimal values numerically, so 5.0 and 5.00
                    ' count as equal: the setter then skips the assignment, the field keeps 5.0
                    ' and no notification is sent.
                    If value.HasValue AndAlso m_Item_ID.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Item_ID) Then
                            m_Item_ID = value
                            NotifyPropertyChanged("Item_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Category ID - Required.
    ''' </summary>

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Dim result As Nullable(Of Decimal)
            If Not m_Category_ID.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Same three-case rule as Item_ID: no value to value, value to no value, and value to
            ' a different value each store the new value and notify; anything else is ignored.
            If (value.HasValue) And (Not m_Category_ID.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            Else
                If (m_Category_ID.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Category_ID = value
                    NotifyPropertyChanged("Category_ID")
                Else
                    ' Reached only when both sides hold a number; an equal number, whatever its
                    ' scale, leaves the field untouched.
                    If value.HasValue AndAlso m_Category_ID.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Category_ID) Then
                            m_Category_ID = value
                            NotifyPropertyChanged("Category_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sub Category ID - Required.
    ''' </summary>

    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Dim result As Nullable(Of Decimal)
            If Not m_Sub_Category_ID.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Setting no value over no value matches none of the three branches, so nothing is
            ' stored and no notification is sent.
            If (value.HasValue) And (Not m_Sub_Category_ID.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            Else
                If (m_Sub_Category_ID.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Sub_Category_ID = value
                    NotifyPropertyChanged("Sub_Category_ID")
                Else
                    If value.HasValue AndAlso m_Sub_Category_ID.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Sub_Category_ID) Then
                            m_Sub_Category_ID = value
                            NotifyPropertyChanged("Sub_Category_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sub Category name (max 255) - Required.
    ''' </summary>

    Public Property Sub_Category_Name_TX() As String
        Get
            ' No trimming or length check is done; the "max 255" in the summary is not enforced by
            ' this setter.
            Return m_Sub_Category_Name_TX
        End Get
        Set(ByVal value As String)

            ' String.IsNullOrEmpty treats " " as non-empty, so a single space replaces Nothing and
            ' notifies like any other text.
            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Sub_Category_Name_TX)) Then
                ' value is Not null And property Is changing from null To value
                m_Sub_Category_Name_TX = value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            Else
                If Not (String.IsNullOrEmpty(m_Sub_Category_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_Sub_Category_Name_TX = value
                    NotifyPropertyChanged("Sub_Category_Name_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category_Name_TX) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Sub_Category_Name_TX) Then
                            m_Sub_Category_Name_TX = value
                            NotifyPropertyChanged("Sub_Category_Name_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Category name (max 255) - Required.
    ''' </summary>

    Public Property Category_Name_TX() As String
        Get
            ' Returns whatever the last constructor, setter or restore stored, without any
            ' conversion.
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)

            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Category_Name_TX)) Then
                ' value is Not null And property Is changing from null To value
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            Else
                ' When clearing, the given empty value is stored as is: clearing "Dairy" with ""
                ' leaves "", clearing it with Nothing leaves Nothing, and GetDto passes on
                ' whichever is stored.
                If Not (String.IsNullOrEmpty(m_Category_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_Category_Name_TX = value
                    NotifyPropertyChanged("Category_Name_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Category_Name_TX) Then
                            m_Category_Name_TX = value
                            NotifyPropertyChanged("Category_Name_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dept ID - Required.
    ''' </summary>

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            ' Reading through this getter, as GetDto and GetClone do, yields the same value as the
            ' field.
            Dim result As Nullable(Of Decimal)
            If Not m_Dept_ID.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' No range or existence check is made; any Decimal, including zero or a negative
            ' number, is accepted.
            If (value.HasValue) And (Not m_Dept_ID.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            Else
                If (m_Dept_ID.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Dept_ID = value
                    NotifyPropertyChanged("Dept_ID")
                Else
                    ' Different non-empty values are stored and notified; equal ones leave the
                    ' field and listeners alone.
                    If value.HasValue AndAlso m_Dept_ID.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Dept_ID) Then
                            m_Dept_ID = value
                            NotifyPropertyChanged("Dept_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dept name (max 255) - Required.
    ''' </summary>

    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)

            ' Same empty-string rule as UPC_TX: only a move between empty and non-empty, or
            ' between two different texts, changes the field.
            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Dept_Name_TX)) Then
                ' value is Not null And property Is changing from null To value
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            Else
                If Not (String.IsNullOrEmpty(m_Dept_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_Dept_Name_TX = value
                    NotifyPropertyChanged("Dept_Name_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Dept_Name_TX) Then
                            m_Dept_Name_TX = value
                            NotifyPropertyChanged("Dept_Name_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Product name (max 255) - Required.
    ''' </summary>

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)

            ' Each change is reported under the property's own name, "Name_TX", passed as a
            ' literal to NotifyPropertyChanged.
            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
                ' value is Not null And property Is changing from null To value
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            Else
                If Not (String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                Else
                    ' Both texts are non-empty here, so the ordinal comparison decides; a
                    ' difference only in letter case still counts as a change.
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Name_TX) Then
                            m_Name_TX = value
                            NotifyPropertyChanged("Name_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Inventory - Required.
    ''' </summary>

    Public Property Current_Inventory_NR() As Nullable(Of Decimal)
        Get
            ' Returns no value when nothing is stored, which is not the same as a stored zero.
            Dim result As Nullable(Of Decimal)
            If Not m_Current_Inventory_NR.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Current_Inventory_NR.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Zero is a value: on an empty field, setting 0 takes this first branch, stores 0 and
            ' notifies.
            If (value.HasValue) And (Not m_Current_Inventory_NR.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Current_Inventory_NR = value
                NotifyPropertyChanged("Current_Inventory_NR")
            Else
                If (m_Current_Inventory_NR.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Current_Inventory_NR = value
                    NotifyPropertyChanged("Current_Inventory_NR")
                Else
                    ' Reached only when both values exist; a new count equal to the stored one,
                    ' such as 12 over 12.0, is skipped.
                    If value.HasValue AndAlso m_Current_Inventory_NR.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Current_Inventory_NR) Then
                            m_Current_Inventory_NR = value
                            NotifyPropertyChanged("Current_Inventory_NR")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Warehouse ID - Required.
    ''' </summary>

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            ' Same rebuilt-Nullable getter as the other numeric properties.
            Dim result As Nullable(Of Decimal)
            If Not m_Warehouse_ID.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Independent of Warehouse_Name_TX; changing one never updates the other.
            If (value.HasValue) And (Not m_Warehouse_ID.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            Else
                If (m_Warehouse_ID.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Warehouse_ID = value
                    NotifyPropertyChanged("Warehouse_ID")
                Else
                    If value.HasValue AndAlso m_Warehouse_ID.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Warehouse_ID) Then
                            m_Warehouse_ID = value
                            NotifyPropertyChanged("Warehouse_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Warehouse name (max 255) - Required.
    ''' </summary>

    Public Property Warehouse_Name_TX() As String
        Get
            ' Returns the stored text, which may be Nothing or "".
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)

            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                ' value is Not null And property Is changing from null To value
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            Else
                If Not (String.IsNullOrEmpty(m_Warehouse_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_Warehouse_Name_TX = value
                    NotifyPropertyChanged("Warehouse_Name_TX")
                Else
                    ' Reached only when both texts are non-empty; identical texts cause no
                    ' notification.
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Warehouse_Name_TX) Then
                            m_Warehouse_Name_TX = value
                            NotifyPropertyChanged("Warehouse_Name_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Min Qty - Required.
    ''' </summary>

    Public Property Min_Qty_NR() As Nullable(Of Decimal)
        Get
            ' Returns no value until something sets it; it is not derived from Max_Qty_NR or
            ' Current_Inventory_NR.
            Dim result As Nullable(Of Decimal)
            If Not m_Min_Qty_NR.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Min_Qty_NR.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' No check ties this to Max_Qty_NR: setting Min to 10 while Max is 5 is stored and
            ' notified like any other change.
            If (value.HasValue) And (Not m_Min_Qty_NR.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Min_Qty_NR = value
                NotifyPropertyChanged("Min_Qty_NR")
            Else
                If (m_Min_Qty_NR.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Min_Qty_NR = value
                    NotifyPropertyChanged("Min_Qty_NR")
                Else
                    If value.HasValue AndAlso m_Min_Qty_NR.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Min_Qty_NR) Then
                            m_Min_Qty_NR = value
                            NotifyPropertyChanged("Min_Qty_NR")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Max Qty - Required.
    ''' </summary>

    Public Property Max_Qty_NR() As Nullable(Of Decimal)
        Get
            ' Same rebuilt-Nullable getter; an empty field yields no value, not zero.
            Dim result As Nullable(Of Decimal)
            If Not m_Max_Qty_NR.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Max_Qty_NR.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Set on its own, with no comparison against Min_Qty_NR or Current_Inventory_NR.
            If (value.HasValue) And (Not m_Max_Qty_NR.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Max_Qty_NR = value
                NotifyPropertyChanged("Max_Qty_NR")
            Else
                If (m_Max_Qty_NR.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Max_Qty_NR = value
                    NotifyPropertyChanged("Max_Qty_NR")
                Else
                    If value.HasValue AndAlso m_Max_Qty_NR.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Max_Qty_NR) Then
                            m_Max_Qty_NR = value
                            NotifyPropertyChanged("Max_Qty_NR")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unit Cost - Required.
    ''' </summary>

    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            ' Returns the stored Decimal unchanged, without rounding.
            Dim result As Nullable(Of Decimal)
            If Not m_Cost_NR.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Cost_NR.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Any scale is stored as given on the first set; later equal values with another
            ' scale, such as 2.50 over 2.5, are ignored by the third branch.
            If (value.HasValue) And (Not m_Cost_NR.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            Else
                If (m_Cost_NR.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Cost_NR = value
                    NotifyPropertyChanged("Cost_NR")
                Else
                    ' Both values exist here, so only a numerically different cost is stored and
                    ' notified.
                    If value.HasValue AndAlso m_Cost_NR.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Cost_NR) Then
                            m_Cost_NR = value
                            NotifyPropertyChanged("Cost_NR")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Vendor part no (max 255) - Required.
    ''' </summary>

    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)

            ' Same empty-string rule as the other text properties; "" on a field that holds
            ' Nothing is ignored.
            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_VendorPartNo)) Then
                ' value is Not null And property Is changing from null To value
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            Else
                If Not (String.IsNullOrEmpty(m_VendorPartNo)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_VendorPartNo = value
                    NotifyPropertyChanged("VendorPartNo")
                Else
                    ' Part numbers are compared ordinally and case-sensitively, so "ab-1" to
                    ' "AB-1" counts as a change.
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_VendorPartNo) Then
                            m_VendorPartNo = value
                            NotifyPropertyChanged("VendorPartNo")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Vendor ID - Required.
    ''' </summary>

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            ' Same rebuilt-Nullable getter as the other IDs.
            Dim result As Nullable(Of Decimal)
            If Not m_Vendor_ID.HasValue Then
                result = New Nullable(Of Decimal)()
            Else
                result = New Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
            Return result
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Independent of Vendor_Name_TX and VendorPartNo; no cross-field consistency is kept.
            If (value.HasValue) And (Not m_Vendor_ID.HasValue) Then
                ' value is Not null And property Is changing from null To value
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            Else
                If (m_Vendor_ID.HasValue) And Not (value.HasValue) Then
                    ' Property Is changing from value To null
                    m_Vendor_ID = value
                    NotifyPropertyChanged("Vendor_ID")
                Else
                    If value.HasValue AndAlso m_Vendor_ID.HasValue Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Vendor_ID) Then
                            m_Vendor_ID = value
                            NotifyPropertyChanged("Vendor_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Vendor name (max 255) - Required.
    ''' </summary>

    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)

            ' Same three-case rule: empty to text, text to empty, or text to a different text
            ' stores the new value and notifies.
            If Not (String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                ' value is Not null And property Is changing from null To value
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            Else
                If Not (String.IsNullOrEmpty(m_Vendor_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                    ' Property Is changing from value To null
                    m_Vendor_Name_TX = value
                    NotifyPropertyChanged("Vendor_Name_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                        ' Value Is changing from value To value
                        If Not value.Equals(m_Vendor_Name_TX) Then
                            m_Vendor_Name_TX = value
                            NotifyPropertyChanged("Vendor_Name_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property


    ' Original values
    Public ReadOnly Property OriginalUPC_TX As String
        Get
            ' The Original properties have no setters, so only AcceptChanges changes the values
            ' they return.
            Return m_OrgUPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_ID As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_Name_TX As String
        Get
            Return m_OrgSub_Category_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_Name_TX As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_TX As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Inventory_NR As Nullable(Of Decimal)
        Get
            ' Returns the inventory value as last accepted, which may differ from
            ' Current_Inventory_NR after edits.
            Return m_OrgCurrent_Inventory_NR
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMin_Qty_NR As Nullable(Of Decimal)
        Get
            Return m_OrgMin_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalMax_Qty_NR As Nullable(Of Decimal)
        Get
            Return m_OrgMax_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' The object offers no primary key, so callers must identify a row some other way, for example
    ''' by the DtoGUID that travels with its dto.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing ' No PK 
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and accepts the loaded values as originals, the usual path for data read from
    ''' storage.
    ''' </summary>
    Public Shadows Sub LoadDataFromDto(dto As dtoV_InventoryReorderReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept True the loaded values become the originals; with False they are loaded as
    ''' pending changes.
    ''' </summary>
    Public Shadows Sub LoadDataFromDto(dto As dtoV_InventoryReorderReport, Accept As Boolean)

        ' Accept changes indicates that object should be initialized as if loaded 
        ' from database - clear change flags
        StartDataLoad()
        ' m_Dto is replaced before any field is read; if dto is Nothing, the next line throws a
        ' NullReferenceException with m_Dto already set to Nothing.
        m_Dto = dto

        ' DtoGUID and IsDeleted are taken first, then the values in the same order as GetDto
        ' writes them.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values go through the setters, so the setter rules apply: a "" in the dto leaves a
        ' Nothing field as Nothing, and numbers equal to those already held keep their old scale.
        UPC_TX = dto.UPC_TX
        Item_ID = dto.Item_ID
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Sub_Category_Name_TX = dto.Sub_Category_Name_TX
        Category_Name_TX = dto.Category_Name_TX
        Dept_ID = dto.Dept_ID
        Dept_Name_TX = dto.Dept_Name_TX
        Name_TX = dto.Name_TX
        Current_Inventory_NR = dto.Current_Inventory_NR
        Warehouse_ID = dto.Warehouse_ID
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        Min_Qty_NR = dto.Min_Qty_NR
        Max_Qty_NR = dto.Max_Qty_NR
        Cost_NR = dto.Cost_NR
        VendorPartNo = dto.VendorPartNo
        Vendor_ID = dto.Vendor_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        ' EndDataLoad runs before AcceptChanges, so the load has ended by the time the values are
        ' accepted.
        EndDataLoad()

        ' When Accept is False the Org fields keep their earlier contents, empty on a fresh
        ' object, so the Original properties differ from the loaded values.
        If Accept Then
            AcceptChanges()
        End If

        ' Child dtos are loaded last, after this object's own values and any accept step.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call from the current values plus state flags, so a dto returned
    ''' earlier is not updated.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryReorderReport

        ' New instance of data transfer object with basic data is created 
        m_Dto = New dtoV_InventoryReorderReport()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object that also has changes is sent with
        ' IsInserted only, and HasChanges keeps the new dto's default value. Neither flag is set
        ' for an unchanged object.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        ' Values are read through the getters, so numbers arrive as rebuilt Nullables and strings
        ' as the stored references, including Nothing or "".
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Sub_Category_Name_TX = Sub_Category_Name_TX
        m_Dto.Category_Name_TX = Category_Name_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Name_TX = Name_TX
        m_Dto.Current_Inventory_NR = Current_Inventory_NR
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Min_Qty_NR = Min_Qty_NR
        m_Dto.Max_Qty_NR = Max_Qty_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.VendorPartNo = VendorPartNo
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX

        ' Get Inserted, Updated and Deleted child objects into their Dto lists. 
        ' Dto lists are created if needed. 
        ' (Process only one level of children - children of children are handled
        '  in children)
        GetChildDtos()
        ' The returned dto is also kept in m_Dto until the next GetDto or LoadDataFromDto replaces
        ' it.
        Return m_Dto

    End Function

    ''' <summary>
    ''' Returns a new object holding the current values; IsDeleted, the Old and Org copies, the edit
    ''' state and ParentList are not copied.
    ''' </summary>
    Public Function GetClone() As V_InventoryReorderReport

        ' Created through the default constructor, so the clone runs LoadNew like any other new
        ' object.
        GetClone = New V_InventoryReorderReport()
        ' A fresh GUID keeps the clone's dto apart from the source's dto.
        GetClone.DtoGUID = System.Guid.NewGuid()
        ' Values go through the clone's setters starting from empty fields, so each non-empty
        ' value is stored and notified, while a "" in the source stays Nothing in the clone.
        GetClone.UPC_TX = UPC_TX
        GetClone.Item_ID = Item_ID
        GetClone.Category_ID = Category_ID
        GetClone.Sub_Category_ID = Sub_Category_ID
        GetClone.Sub_Category_Name_TX = Sub_Category_Name_TX
        GetClone.Category_Name_TX = Category_Name_TX
        GetClone.Dept_ID = Dept_ID
        GetClone.Dept_Name_TX = Dept_Name_TX
        GetClone.Name_TX = Name_TX
        GetClone.Current_Inventory_NR = Current_Inventory_NR
        GetClone.Warehouse_ID = Warehouse_ID
        GetClone.Warehouse_Name_TX = Warehouse_Name_TX
        GetClone.Min_Qty_NR = Min_Qty_NR
        GetClone.Max_Qty_NR = Max_Qty_NR
        GetClone.Cost_NR = Cost_NR
        GetClone.VendorPartNo = VendorPartNo
        GetClone.Vendor_ID = Vendor_ID
        ' The function's own name serves as the return variable, so the clone is returned when the
        ' function ends.
        GetClone.Vendor_Name_TX = Vendor_Name_TX

    End Function
End Class
