' Holds one row of an inventory-value-by-item report as an editable object that raises change
' notification. Each of the twenty columns is kept three times: the current value, an edit
' snapshot that BeginEdit takes and CancelEdit restores, and an accepted baseline that
' AcceptChanges copies and the Original* properties read. Data comes in through the constructors
' or LoadDataFromDto, which writes through the property setters and by default accepts the result
' as the baseline. Data goes out through GetDto, which builds a fresh transfer object carrying
' insert and change flags, and through GetClone, which copies the values into a new object with a
' new GUID.
Imports PosCommon
Imports GalriVik

Partial Public Class V_ReportInventoryValueByItem
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Identity shared with the transfer object. LoadDataFromDto copies it in, GetDto writes it
    ''' into every transfer object it builds, and GetClone gives each clone a newly generated one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Reference to the most recent transfer object. LoadDataFromDto stores the passed instance
    ''' itself, and each GetDto call replaces it with a newly built one.
    ''' </summary>
    Private m_Dto As dtoV_ReportInventoryValueByItem

    ''' <summary>
    ''' Current column values. The public properties read and write these, and the parameterized
    ''' constructor assigns them directly without notification.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Size_TX As String
    Private m_Style_TX As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category As String
    Private m_Dept As String
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Qty_Nr As Nullable(Of Decimal)
    Private m_Sub_Category As String
    Private m_Unit_Name_TX As String
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Mfg_Name_Tx As String
    Private m_UPC_TX As String
    Private m_Vendor_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Edit snapshot. Only the first BeginEdit of an edit fills it, and only CancelEdit reads it
    ''' back; no other member touches these fields.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldSize_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory As String
    Private m_OldDept As String
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldQty_Nr As Nullable(Of Decimal)
    Private m_OldSub_Category As String
    Private m_OldUnit_Name_TX As String
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldMfg_Name_Tx As String
    Private m_OldUPC_TX As String
    Private m_OldVendor_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted baseline. Only AcceptChanges writes these, and the read-only Original* properties
    ''' expose them, so they hold whatever was current at the most recent AcceptChanges.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgSize_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory As String
    Private m_OrgDept As String
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgQty_Nr As Nullable(Of Decimal)
    Private m_OrgSub_Category As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgMfg_Name_Tx As String
    Private m_OrgUPC_TX As String
    Private m_OrgVendor_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Owning collection. It is Friend so the collection code in this assembly can set it directly.
    ''' CancelEdit uses it to drop an object that is still new.
    ''' </summary>
    Friend m_ParentList As V_ReportInventoryValueByItemCollection

    ''' <summary>
    ''' Parameterless construction goes through LoadNew. GetClone relies on this constructor to
    ''' create its copy.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every column field directly, so no change notification is raised and LoadNew is not
    ''' called. DtoGUID, the edit snapshot and the Original* values are left unset. Empty strings
    ''' are stored as given, unlike the setters, which can leave a field Nothing when "" arrives.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nCategory_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nMfg_ID As Nullable(Of Decimal), ByVal nRef_Unit_CD As Nullable(Of Decimal), ByVal nSize_TX As String, ByVal nStyle_TX As String, ByVal nSub_Category_ID As Nullable(Of Decimal), ByVal nDept_ID As Nullable(Of Decimal), ByVal nCategory As String, ByVal nDept As String, ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nQty_Nr As Nullable(Of Decimal), ByVal nSub_Category As String, ByVal nUnit_Name_TX As String, ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nMfg_Name_Tx As String, ByVal nUPC_TX As String, ByVal nVendor_ID As Nullable(Of Decimal))
        m_Item_ID = nItem_ID
        m_Category_ID = nCategory_ID
        m_Name_TX = nName_TX
        m_Mfg_ID = nMfg_ID
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Size_TX = nSize_TX
        m_Style_TX = nStyle_TX
        m_Sub_Category_ID = nSub_Category_ID
        m_Dept_ID = nDept_ID
        m_Category = nCategory
        m_Dept = nDept
        m_Amnt_NR = nAmnt_NR
        m_Qty_Nr = nQty_Nr
        m_Sub_Category = nSub_Category
        m_Unit_Name_TX = nUnit_Name_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Mfg_Name_Tx = nMfg_Name_Tx
        m_UPC_TX = nUPC_TX
        m_Vendor_ID = nVendor_ID
    End Sub

    ''' <summary>
    ''' Plain pass-through to m_ParentList. Setting it to Nothing means CancelEdit will not remove a
    ''' new object from any list.
    ''' </summary>
    Public Property ParentList As V_ReportInventoryValueByItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_ReportInventoryValueByItemCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Copies the current values into the baseline. For example, if Qty_Nr is loaded as 5 and
    ''' accepted, then set to 7, OriginalQty_Nr still reports 5 until AcceptChanges runs again.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgName_TX = m_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgSize_TX = m_Size_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory = m_Category
        m_OrgDept = m_Dept
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgQty_Nr = m_Qty_Nr
        m_OrgSub_Category = m_Sub_Category
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgMfg_Name_Tx = m_Mfg_Name_Tx
        m_OrgUPC_TX = m_UPC_TX
        m_OrgVendor_ID = m_Vendor_ID
        ' The base call comes after the copy, so the Original* properties already report the
        ' accepted values by the time the base logic runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard keeps the first snapshot through repeated calls. For example, Amnt_NR is 10,
    ''' BeginEdit runs, it is set to 12, BeginEdit runs again, it is set to 15, and CancelEdit
    ''' restores 10, not 12.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldItem_ID = m_Item_ID
            m_OldCategory_ID = m_Category_ID
            m_OldName_TX = m_Name_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldSize_TX = m_Size_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldDept_ID = m_Dept_ID
            m_OldCategory = m_Category
            m_OldDept = m_Dept
            m_OldAmnt_NR = m_Amnt_NR
            m_OldQty_Nr = m_Qty_Nr
            m_OldSub_Category = m_Sub_Category
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldMfg_Name_Tx = m_Mfg_Name_Tx
            m_OldUPC_TX = m_UPC_TX
            m_OldVendor_ID = m_Vendor_ID
        End If
        ' Set on every call, whether or not a snapshot was taken just now.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The snapshot is restored only while editing, so CancelEdit without a prior BeginEdit leaves
    ''' the values alone. The restore writes fields directly, so no change notification fires for
    ''' the reverted columns.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Item_ID = m_OldItem_ID
            m_Category_ID = m_OldCategory_ID
            m_Name_TX = m_OldName_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Size_TX = m_OldSize_TX
            m_Style_TX = m_OldStyle_TX
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Dept_ID = m_OldDept_ID
            m_Category = m_OldCategory
            m_Dept = m_OldDept
            m_Amnt_NR = m_OldAmnt_NR
            m_Qty_Nr = m_OldQty_Nr
            m_Sub_Category = m_OldSub_Category
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Mfg_Name_Tx = m_OldMfg_Name_Tx
            m_UPC_TX = m_OldUPC_TX
            m_Vendor_ID = m_OldVendor_ID
        End If
        ' This check does not depend on m_Editing. A new object that belongs to a list is removed
        ' on any CancelEdit, even one with no edit in progress, and the values are restored before
        ' the removal.
        If m_NewObject = True And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot of the values as they now
        ' stand.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Unlike the column properties, setting this raises no change notification.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing or a new Nullable wrapping the same value, which is the same
    ''' result as returning the field itself.
    ''' </summary>
    Public Property Item_ID As Nullable(Of Decimal)
        Get
            If m_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The setter writes and notifies in only three cases: no value to a value, a value to
            ' no value, or two different values. Assigning Nothing over Nothing, or an equal
            ' value, does neither. The nullable column setters below follow this same rule.
            If value.HasValue = True And m_Item_ID.HasValue = False Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue = True And value.HasValue = False Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue = True AndAlso m_Item_ID.HasValue = True AndAlso value.Equals(m_Item_ID) = False Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as Item_ID. Category_ID and the Category text are stored
    ''' independently, and nothing here keeps them in step.
    ''' </summary>
    Public Property Category_ID As Nullable(Of Decimal)
        Get
            If m_Category_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Category_ID.HasValue = False Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue = True And value.HasValue = False Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue = True AndAlso m_Category_ID.HasValue = True AndAlso value.Equals(m_Category_ID) = False Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The string setters treat Nothing and "" as one empty state, and they write and notify only
    ''' when crossing between empty and non-empty or when two non-empty values differ.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' For example, if the field is Nothing and "" is assigned, no branch matches and the
            ' field stays Nothing. If the field is "" and Nothing is assigned, it stays "".
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False AndAlso value.Equals(m_Name_TX) = False Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change-only rule. Mfg_ID and Mfg_Name_Tx are separate columns that are set
    ''' independently.
    ''' </summary>
    Public Property Mfg_ID As Nullable(Of Decimal)
        Get
            If m_Mfg_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Mfg_ID.HasValue = False Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue = True And value.HasValue = False Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue = True AndAlso m_Mfg_ID.HasValue = True AndAlso value.Equals(m_Mfg_ID) = False Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change-only rule as the other ID columns. This column and Unit_Name_TX are not
    ''' linked in this code.
    ''' </summary>
    Public Property Ref_Unit_CD As Nullable(Of Decimal)
        Get
            If m_Ref_Unit_CD.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Ref_Unit_CD.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Ref_Unit_CD.HasValue = False Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue = True And value.HasValue = False Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf value.HasValue = True AndAlso m_Ref_Unit_CD.HasValue = True AndAlso value.Equals(m_Ref_Unit_CD) = False Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only Nothing and "" count as empty here; whitespace does not. Assigning " " to a field
    ''' holding Nothing therefore writes it and notifies.
    ''' </summary>
    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Size_TX) = True Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf String.IsNullOrEmpty(m_Size_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Size_TX) = False AndAlso value.Equals(m_Size_TX) = False Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX. Case-only differences count as changes.
    ''' </summary>
    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Style_TX) = True Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf String.IsNullOrEmpty(m_Style_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Style_TX) = False AndAlso value.Equals(m_Style_TX) = False Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change-only rule. It is independent of the Sub_Category text.
    ''' </summary>
    Public Property Sub_Category_ID As Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Sub_Category_ID.HasValue = False Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue = True And value.HasValue = False Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue = True AndAlso m_Sub_Category_ID.HasValue = True AndAlso value.Equals(m_Sub_Category_ID) = False Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change-only rule. It is independent of the Dept text.
    ''' </summary>
    Public Property Dept_ID As Nullable(Of Decimal)
        Get
            If m_Dept_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Dept_ID.HasValue = False Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue = True And value.HasValue = False Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue = True AndAlso m_Dept_ID.HasValue = True AndAlso value.Equals(m_Dept_ID) = False Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX. Assigning a name here does not touch Category_ID.
    ''' </summary>
    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Category) = True Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf String.IsNullOrEmpty(m_Category) = False And String.IsNullOrEmpty(value) = True Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Category) = False AndAlso value.Equals(m_Category) = False Then
                m_Category = value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX. Assigning a name here does not touch Dept_ID.
    ''' </summary>
    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Dept) = True Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf String.IsNullOrEmpty(m_Dept) = False And String.IsNullOrEmpty(value) = True Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Dept) = False AndAlso value.Equals(m_Dept) = False Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, not computed from Qty_Nr or any other column. Equal decimals with different
    ''' scale do not replace the stored value.
    ''' </summary>
    Public Property Amnt_NR As Nullable(Of Decimal)
        Get
            If m_Amnt_NR.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Amnt_NR.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Amnt_NR.HasValue = False Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue = True And value.HasValue = False Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue = True AndAlso m_Amnt_NR.HasValue = True AndAlso value.Equals(m_Amnt_NR) = False Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change-only rule. Setting it does not recalculate Amnt_NR.
    ''' </summary>
    Public Property Qty_Nr As Nullable(Of Decimal)
        Get
            If m_Qty_Nr.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Qty_Nr.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Qty_Nr.HasValue = False Then
                m_Qty_Nr = value
                NotifyPropertyChanged("Qty_Nr")
            ElseIf m_Qty_Nr.HasValue = True And value.HasValue = False Then
                m_Qty_Nr = value
                NotifyPropertyChanged("Qty_Nr")
            ElseIf value.HasValue = True AndAlso m_Qty_Nr.HasValue = True AndAlso value.Equals(m_Qty_Nr) = False Then
                m_Qty_Nr = value
                NotifyPropertyChanged("Qty_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Sub_Category As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Sub_Category) = True Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf String.IsNullOrEmpty(m_Sub_Category) = False And String.IsNullOrEmpty(value) = True Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Sub_Category) = False AndAlso value.Equals(m_Sub_Category) = False Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Unit_Name_TX) = True Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf String.IsNullOrEmpty(m_Unit_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Unit_Name_TX) = False AndAlso value.Equals(m_Unit_Name_TX) = False Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change-only rule. It is independent of Warehouse_Name_TX.
    ''' </summary>
    Public Property Warehouse_ID As Nullable(Of Decimal)
        Get
            If m_Warehouse_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Warehouse_ID.HasValue = False Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue = True And value.HasValue = False Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf value.HasValue = True AndAlso m_Warehouse_ID.HasValue = True AndAlso value.Equals(m_Warehouse_ID) = False Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Warehouse_Name_TX As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Warehouse_Name_TX) = True Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf String.IsNullOrEmpty(m_Warehouse_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX) = False AndAlso value.Equals(m_Warehouse_Name_TX) = False Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Mfg_Name_Tx As String
        Get
            Return m_Mfg_Name_Tx
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mfg_Name_Tx) = True Then
                m_Mfg_Name_Tx = value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf String.IsNullOrEmpty(m_Mfg_Name_Tx) = False And String.IsNullOrEmpty(value) = True Then
                m_Mfg_Name_Tx = value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mfg_Name_Tx) = False AndAlso value.Equals(m_Mfg_Name_Tx) = False Then
                m_Mfg_Name_Tx = value
                NotifyPropertyChanged("Mfg_Name_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX. The comparison is exact text, so differences in leading
    ''' characters or case count as changes.
    ''' </summary>
    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_UPC_TX) = True Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf String.IsNullOrEmpty(m_UPC_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_UPC_TX) = False AndAlso value.Equals(m_UPC_TX) = False Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change-only rule as the other ID columns.
    ''' </summary>
    Public Property Vendor_ID As Nullable(Of Decimal)
        Get
            If m_Vendor_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue = True And m_Vendor_ID.HasValue = False Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue = True And value.HasValue = False Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue = True AndAlso m_Vendor_ID.HasValue = True AndAlso value.Equals(m_Vendor_ID) = False Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original* property returns the baseline field as is. It is Nothing until the first
    ''' AcceptChanges, and also when the accepted value was itself empty.
    ''' </summary>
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

    ''' <summary>
    ''' A baseline string can be "" or Nothing, depending on what the field held when AcceptChanges
    ''' copied it.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory As String
        Get
            Return m_OrgCategory
        End Get
    End Property

    Public ReadOnly Property OriginalDept As String
        Get
            Return m_OrgDept
        End Get
    End Property

    ''' <summary>
    ''' Compared with Amnt_NR, this gives the value as of the last acceptance. That holds even after
    ''' CancelEdit, which restores the edit snapshot, not this baseline.
    ''' </summary>
    Public ReadOnly Property OriginalAmnt_NR As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Nr As Nullable(Of Decimal)
        Get
            Return m_OrgQty_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category As String
        Get
            Return m_OrgSub_Category
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX As String
        Get
            Return m_OrgUnit_Name_TX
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

    Public ReadOnly Property OriginalMfg_Name_Tx As String
        Get
            Return m_OrgMfg_Name_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalUPC_TX As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    ''' <summary>
    ''' No key value is exposed for this row. Any code that looks up or compares rows by PkId gets
    ''' Nothing for every instance.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ReportInventoryValueByItem)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing, because its DtoGUID is read at once.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ReportInventoryValueByItem, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is copied before the columns, and it is not passed through any change-only
        ' check in this method.
        Me.IsDeleted = dto.IsDeleted
        ' The columns go through the property setters, so the change-only rules apply. A column
        ' already holding the incoming value is not rewritten, and an incoming "" leaves a Nothing
        ' field as Nothing.
        Me.Item_ID = dto.Item_ID
        Me.Category_ID = dto.Category_ID
        Me.Name_TX = dto.Name_TX
        Me.Mfg_ID = dto.Mfg_ID
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Size_TX = dto.Size_TX
        Me.Style_TX = dto.Style_TX
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Dept_ID = dto.Dept_ID
        Me.Category = dto.Category
        Me.Dept = dto.Dept
        Me.Amnt_NR = dto.Amnt_NR
        Me.Qty_Nr = dto.Qty_Nr
        Me.Sub_Category = dto.Sub_Category
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Mfg_Name_Tx = dto.Mfg_Name_Tx
        Me.UPC_TX = dto.UPC_TX
        Me.Vendor_ID = dto.Vendor_ID
        EndDataLoad()
        ' With Accept True, AcceptChanges runs after EndDataLoad, so every Original* value equals
        ' what was just loaded. With False, the earlier baseline stays and may differ from the
        ' loaded values.
        If Accept = True Then AcceptChanges()
        ' Child loading runs last, after any acceptance, with m_Dto already pointing at the passed
        ' dto.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call from the current values, not the baseline. Each call replaces
    ''' m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_ReportInventoryValueByItem
        m_Dto = New dtoV_ReportInventoryValueByItem
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' The insert flag wins. An inserted object gets only IsInserted, a changed one only
        ' HasChanges, and an object that is neither leaves both at the dto's own defaults.
        ' IsDeleted is copied separately, so it can accompany either flag.
        If Me.IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category = Me.Category
        m_Dto.Dept = Me.Dept
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Qty_Nr = Me.Qty_Nr
        m_Dto.Sub_Category = Me.Sub_Category
        m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Mfg_Name_Tx = Me.Mfg_Name_Tx
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Vendor_ID = Me.Vendor_ID
        ' Runs after every column is filled and before the return, so it works on the same m_Dto
        ' instance that is returned.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Creates the copy through the parameterless constructor, so LoadNew runs on it first.
    ''' </summary>
    Public Function GetClone() As V_ReportInventoryValueByItem
        Dim clone As V_ReportInventoryValueByItem
        clone = New V_ReportInventoryValueByItem
        ' A fresh GUID keeps the clone's transfer identity apart from its source.
        clone.DtoGUID = Guid.NewGuid
        ' Values are copied through the clone's setters, so notification fires on the clone
        ' wherever a value differs from what the new object holds. IsDeleted, ParentList, the edit
        ' snapshot and the baseline are not copied, and AcceptChanges is not called here.
        clone.Item_ID = Me.Item_ID
        clone.Category_ID = Me.Category_ID
        ' If the clone's field is Nothing and the source holds "", the setter leaves the clone's
        ' field Nothing. The copy can therefore differ from the source between "" and Nothing.
        clone.Name_TX = Me.Name_TX
        clone.Mfg_ID = Me.Mfg_ID
        clone.Ref_Unit_CD = Me.Ref_Unit_CD
        clone.Size_TX = Me.Size_TX
        clone.Style_TX = Me.Style_TX
        clone.Sub_Category_ID = Me.Sub_Category_ID
        clone.Dept_ID = Me.Dept_ID
        clone.Category = Me.Category
        clone.Dept = Me.Dept
        clone.Amnt_NR = Me.Amnt_NR
        clone.Qty_Nr = Me.Qty_Nr
        clone.Sub_Category = Me.Sub_Category
        clone.Unit_Name_TX = Me.Unit_Name_TX
        clone.Warehouse_ID = Me.Warehouse_ID
        clone.Warehouse_Name_TX = Me.Warehouse_Name_TX
        clone.Mfg_Name_Tx = Me.Mfg_Name_Tx
        clone.UPC_TX = Me.UPC_TX
        clone.Vendor_ID = Me.Vendor_ID
        Return clone
    End Function

End Class
