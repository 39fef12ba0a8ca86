''' <summary>
''' Holds one sales-detail row as an editable business object: each column has a field and a
''' property whose setter stores the value and raises NotifyPropertyChanged only on a real change.
''' Column values live in three sets: the current fields, an edit snapshot taken by BeginEdit and
''' restored by CancelEdit, and an accepted snapshot taken by AcceptChanges and read through the
''' Original properties. LoadDataFromDto pushes a PosCommon.dtoV_Sales through the setters and by
''' default accepts the result. GetDto builds a new dto from the current values with inserted or
''' changed flags, and GetClone copies the values into a new instance with a new DtoGUID.
''' </summary>
Public Class V_Sales
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Standalone text value with no change notification. It is in neither snapshot, GetDto and
    ''' LoadDataFromDto do not carry it, and GetClone does not copy it, so it exists only on this
    ''' instance.
    ''' </summary>
    Private _Quarter_Year As String
    Public Property Quarter_Year() As String
        Get
            Return _Quarter_Year
        End Get
        Set(ByVal Value As String)
            _Quarter_Year = Value
        End Set
    End Property

    Private _ItemCount As Integer
    ''' <summary>
    ''' Both constructors set this to 1, and only callers change it afterwards. Like Quarter_Year,
    ''' it raises no notification and is not carried by GetDto, LoadDataFromDto or the snapshots. A
    ''' clone therefore starts again at 1 from the parameterless constructor, whatever this instance
    ''' holds.
    ''' </summary>
    Public Property ItemCount() As Integer
        Get
            Return _ItemCount
        End Get
        Set(ByVal Value As Integer)
            _ItemCount = Value
        End Set
    End Property

    ''' <summary>
    ''' ItemCount gets 1 before LoadNew is called. The column fields are left at Nothing, so every
    ''' column getter returns Nothing until a value is set.
    ''' </summary>
    Public Sub New()
        ItemCount = 1
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes every column straight into its backing field, so no setter runs and
    ''' NotifyPropertyChanged is never called. Nothing and empty strings are stored exactly as
    ''' passed, whereas the setters keep whichever of the two the field already holds. LoadNew is
    ''' not called, and neither snapshot is filled, so the Original properties return Nothing until
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nSKU_TX As String, ByVal nExtPrice As System.Nullable(Of Decimal), ByVal nReg_Sell_Price_NR As System.Nullable(Of Decimal), ByVal nTax_YN As String, ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nSub_Category_ID As System.Nullable(Of Decimal), ByVal nAccount_Tx As String, ByVal nDept As String, ByVal nCategory As String, ByVal nSubCategory As String, ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nVoid_YN As String, ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nUnit_Name_TX As String, ByVal nName_TX As String, ByVal nColor_ID As System.Nullable(Of Decimal), ByVal nMfg_ID As System.Nullable(Of Decimal), ByVal nColorName As String, ByVal nQty As System.Nullable(Of Decimal), ByVal nSale_DT As System.Nullable(Of DateTime), ByVal nCustom As String, ByVal nCost_Nr As System.Nullable(Of Decimal), ByVal nRef_Item_CD As String, ByVal nexclude_from_report_yn As String, ByVal nSale_Dtl_DT As System.Nullable(Of DateTime), ByVal nInventory_Qty_NR As System.Nullable(Of Decimal), ByVal nReg_Num_NR As System.Nullable(Of Decimal), ByVal nRef_Cust_Group_ID As System.Nullable(Of Decimal), ByVal nCust_Group_Name_TX As String, ByVal nLines As System.Nullable(Of Decimal), ByVal nModifiers_TX As String)
        ' ItemCount is the only non-column member set here, and it gets the same 1 as in the
        ' parameterless constructor.
        ItemCount = 1
        m_Item_ID = nItem_ID
        m_SKU_TX = nSKU_TX
        m_ExtPrice = nExtPrice
        m_Reg_Sell_Price_NR = nReg_Sell_Price_NR
        m_Tax_YN = nTax_YN
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Account_Tx = nAccount_Tx
        m_Dept = nDept
        m_Category = nCategory
        m_SubCategory = nSubCategory
        m_Store_ID = nStore_ID
        m_Void_YN = nVoid_YN
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Unit_Name_TX = nUnit_Name_TX
        m_Name_TX = nName_TX
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_ColorName = nColorName
        m_Qty = nQty
        m_Sale_DT = nSale_DT
        m_Custom = nCustom
        m_Cost_Nr = nCost_Nr
        m_Ref_Item_CD = nRef_Item_CD
        m_exclude_from_report_yn = nexclude_from_report_yn
        m_Sale_Dtl_DT = nSale_Dtl_DT
        m_Inventory_Qty_NR = nInventory_Qty_NR
        m_Reg_Num_NR = nReg_Num_NR
        m_Ref_Cust_Group_ID = nRef_Cust_Group_ID
        m_Cust_Group_Name_TX = nCust_Group_Name_TX
        m_Lines = nLines
        m_Modifiers_TX = nModifiers_TX

    End Sub

    ''' <summary>
    ''' Friend, so the owning V_SalesCollection can set it directly. CancelEdit uses it to take a
    ''' new, cancelled row out of that list. Nothing in this class assigns it, and GetClone leaves
    ''' it Nothing on the copy.
    ''' </summary>
    Friend m_ParentList As V_SalesCollection
    Public Property ParentList() As V_SalesCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_SalesCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current column field into its m_Org counterpart before the base class accepts,
    ''' so afterwards each Original property equals its current property. The copies are direct
    ''' field copies, so Nothing versus empty strings and decimal scale are kept exactly as stored.
    ''' LoadDataFromDto calls this when its Accept argument is True.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Place in save to DB routine WHEN MAKING A STORED PROCEDURE CALL !!!!!!!!!!!!!!
        m_OrgItem_ID = m_Item_ID
        m_OrgSKU_TX = m_SKU_TX
        m_OrgExtPrice = m_ExtPrice
        m_OrgReg_Sell_Price_NR = m_Reg_Sell_Price_NR
        m_OrgTax_YN = m_Tax_YN
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgAccount_Tx = m_Account_Tx
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSubCategory = m_SubCategory
        m_OrgStore_ID = m_Store_ID
        m_OrgVoid_YN = m_Void_YN
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgName_TX = m_Name_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColorName = m_ColorName
        m_OrgQty = m_Qty
        m_OrgSale_DT = m_Sale_DT
        m_OrgCustom = m_Custom
        m_OrgCost_Nr = m_Cost_Nr
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_Orgexclude_from_report_yn = m_exclude_from_report_yn
        m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
        m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgRef_Cust_Group_ID = m_Ref_Cust_Group_ID
        m_OrgCust_Group_Name_TX = m_Cust_Group_Name_TX
        m_OrgLines = m_Lines
        m_OrgModifiers_TX = m_Modifiers_TX
        ' The base call runs last, after the accepted snapshot already matches the current values.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Copies the current column fields into the m_Old set, but only when no edit is in progress. A
    ''' second BeginEdit before the edit ends keeps the first snapshot, so CancelEdit returns to the
    ''' state at the outermost BeginEdit. For example: Qty is 2, BeginEdit, Qty set to 5, BeginEdit
    ''' again, Qty set to 7, then CancelEdit restores 2, not 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' The m_Old set mirrors each current column one for one. A column left out of this
            ' block would keep its edited value when CancelEdit restores the others.
            m_OldItem_ID = m_Item_ID
            m_OldSKU_TX = m_SKU_TX
            m_OldExtPrice = m_ExtPrice
            m_OldReg_Sell_Price_NR = m_Reg_Sell_Price_NR
            m_OldTax_YN = m_Tax_YN
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldAccount_Tx = m_Account_Tx
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSubCategory = m_SubCategory
            m_OldStore_ID = m_Store_ID
            m_OldVoid_YN = m_Void_YN
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldName_TX = m_Name_TX
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldColorName = m_ColorName
            m_OldQty = m_Qty
            m_OldSale_DT = m_Sale_DT
            m_OldCustom = m_Custom
            m_OldCost_Nr = m_Cost_Nr
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_Oldexclude_from_report_yn = m_exclude_from_report_yn
            m_OldSale_Dtl_DT = m_Sale_Dtl_DT
            m_OldInventory_Qty_NR = m_Inventory_Qty_NR
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldRef_Cust_Group_ID = m_Ref_Cust_Group_ID
            m_OldCust_Group_Name_TX = m_Cust_Group_Name_TX
            m_OldLines = m_Lines
            m_OldModifiers_TX = m_Modifiers_TX
        End If
        ' This is set outside the If, so a repeated call leaves the flag True without touching the
        ' snapshot.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the m_Old snapshot only while an edit is in progress, then ends the edit. Without a
    ''' prior BeginEdit, the current values stay as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Restoring writes the fields directly and bypasses the setters, so
            ' NotifyPropertyChanged is not called for the columns that revert.
            m_Item_ID = m_OldItem_ID
            m_SKU_TX = m_OldSKU_TX
            m_ExtPrice = m_OldExtPrice
            m_Reg_Sell_Price_NR = m_OldReg_Sell_Price_NR
            m_Tax_YN = m_OldTax_YN
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Account_Tx = m_OldAccount_Tx
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_SubCategory = m_OldSubCategory
            m_Store_ID = m_OldStore_ID
            m_Void_YN = m_OldVoid_YN
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Name_TX = m_OldName_TX
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_ColorName = m_OldColorName
            m_Qty = m_OldQty
            m_Sale_DT = m_OldSale_DT
            m_Custom = m_OldCustom
            m_Cost_Nr = m_OldCost_Nr
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_exclude_from_report_yn = m_Oldexclude_from_report_yn
            m_Sale_Dtl_DT = m_OldSale_Dtl_DT
            m_Inventory_Qty_NR = m_OldInventory_Qty_NR
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Ref_Cust_Group_ID = m_OldRef_Cust_Group_ID
            m_Cust_Group_Name_TX = m_OldCust_Group_Name_TX
            m_Lines = m_OldLines
            m_Modifiers_TX = m_OldModifiers_TX
        End If
        ' This check sits outside the editing test, so a row still flagged as new is removed from
        ' its parent list on every CancelEdit, whether or not BeginEdit ran. When no parent list
        ' is set, the removal is skipped. Not binds after the Is test, so the condition reads as
        ' "new and a parent list is present".
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Identity of the dto that this row round-trips through. LoadDataFromDto copies it in and
    ''' GetDto copies it out unchanged, while GetClone gives the copy a newly generated Guid so the
    ''' two instances do not share one.
    ''' </summary>
    Dim m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the dto most recently loaded or built. GetDto replaces it with a new instance on each
    ''' call, so the dto passed to LoadDataFromDto is no longer referenced after the next GetDto.
    ''' </summary>
    Dim m_Dto As PosCommon.dtoV_Sales

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull False
    Dim m_Item_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Every Nullable column property in this class follows this pattern. The setter assigns and
    ''' notifies in three cases: Nothing to a value, a value to Nothing, or one value to a different
    ''' value. Setting the value already held, or Nothing over Nothing, matches no branch and does
    ''' nothing.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' The field type and the return type are the same Nullable, so both branches return
            ' exactly what the field holds; the If only spells out the empty case.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Both HasValue tests are evaluated with the plain And. Neither can throw, so And and
            ' AndAlso give the same result here. The Nothing-to-value case never compares values.
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    'DataLength [-1]
    'DataType System.String
    'Length [2147483647]
    'Type nvarchar
    'AllowDBNull True
    Dim m_SKU_TX As String

    ''' <summary>
    ''' Every String column property follows this pattern, with String.IsNullOrEmpty in place of
    ''' HasValue, so Nothing and an empty string are treated as the same empty state. Setting "" on
    ''' a field that holds Nothing matches no branch, so the field keeps Nothing and no event fires.
    ''' Likewise, setting Nothing on a field holding "" is ignored.
    ''' </summary>
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SKU_TX) Then
                m_SKU_TX = Value
                NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(m_SKU_TX) And String.IsNullOrEmpty(Value) Then
                m_SKU_TX = Value
                NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) AndAlso Not Value.Equals(m_SKU_TX) Then
                m_SKU_TX = Value
                NotifyPropertyChanged("SKU_TX")
            End If
        End Set
    End Property

    'DataLength [9]
    'DataType System.Decimal
    'Length [9]
    'Type decimal
    'AllowDBNull True
    Dim m_ExtPrice As System.Nullable(Of Decimal)

    ''' <summary>
    ''' The decimal scale of the stored value is kept until a numerically different value arrives.
    ''' With 19.9 stored, setting 19.90 is ignored and 19.9 remains, while setting 19.95 stores
    ''' 19.95 and raises ExtPrice.
    ''' </summary>
    Public Property ExtPrice() As System.Nullable(Of Decimal)
        Get
            If Not m_ExtPrice.HasValue Then
                Return Nothing
            Else
                Return m_ExtPrice.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_ExtPrice.HasValue Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
            ElseIf m_ExtPrice.HasValue And Not Value.HasValue Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
            ElseIf Value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not Value.Equals(m_ExtPrice) Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property

    'DataLength [9]
    'DataType System.Decimal
    'Length [9]
    'Type decimal
    'AllowDBNull True
    Dim m_Reg_Sell_Price_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Stored independently of ExtPrice: neither setter reads or updates the other, so a change on
    ''' one side raises only its own property name.
    ''' </summary>
    Public Property Reg_Sell_Price_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Reg_Sell_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Sell_Price_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Reg_Sell_Price_NR.HasValue Then
                m_Reg_Sell_Price_NR = Value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf m_Reg_Sell_Price_NR.HasValue And Not Value.HasValue Then
                m_Reg_Sell_Price_NR = Value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf Value.HasValue AndAlso m_Reg_Sell_Price_NR.HasValue AndAlso Not Value.Equals(m_Reg_Sell_Price_NR) Then
                m_Reg_Sell_Price_NR = Value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            End If
        End Set
    End Property

    'DataLength [-1]
    'DataType System.String
    'Length [2147483647]
    'Type varchar
    'AllowDBNull True
    Dim m_Tax_YN As String

    ''' <summary>
    ''' The setter stores any non-empty text as given, with no limit to particular letters. "y"
    ''' replacing "Y" is a change because the comparison is case-sensitive.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Dept_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Zero is a value, not an empty state. Setting 0 on a field holding Nothing stores 0 and
    ''' raises Dept_ID, and setting Nothing afterwards clears it and raises Dept_ID again.
    ''' </summary>
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Category_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Category_ID and the Category text are separate fields with separate setters. Updating the ID
    ''' does not change the text, and each setter raises only its own property name.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Sub_Category_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Same three-case rule: with 12 stored, assigning 12 again does nothing, while assigning
    ''' Nothing clears the field and notifies once.
    ''' </summary>
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Account_Tx As String

    ''' <summary>
    ''' String.IsNullOrEmpty does not treat whitespace as empty. A single space replacing Nothing is
    ''' stored and notifies, and a later Nothing clears it with a second notification.
    ''' </summary>
    Public Property Account_Tx() As String
        Get
            Return m_Account_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Account_Tx) Then
                m_Account_Tx = Value
                NotifyPropertyChanged("Account_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Account_Tx) And String.IsNullOrEmpty(Value) Then
                m_Account_Tx = Value
                NotifyPropertyChanged("Account_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Account_Tx) AndAlso Not Value.Equals(m_Account_Tx) Then
                m_Account_Tx = Value
                NotifyPropertyChanged("Account_Tx")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Dept As String

    ''' <summary>
    ''' Text is compared exactly as held, so " Sales" and "Sales" differ by the leading space, and
    ''' switching between them notifies.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(Value) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not Value.Equals(m_Dept) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Category As String

    ''' <summary>
    ''' The string passed to NotifyPropertyChanged must equal the property name. Renaming the
    ''' property without changing this literal would send events under the old name.
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = Value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(Value) Then
                m_Category = Value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not Value.Equals(m_Category) Then
                m_Category = Value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_SubCategory As String

    ''' <summary>
    ''' SubCategory has its own field and event, apart from Category and Sub_Category_ID. Setting
    ''' all three from a dto calls NotifyPropertyChanged up to three times, once per column whose
    ''' value changed.
    ''' </summary>
    Public Property SubCategory() As String
        Get
            Return m_SubCategory
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SubCategory) Then
                m_SubCategory = Value
                NotifyPropertyChanged("SubCategory")
            ElseIf Not String.IsNullOrEmpty(m_SubCategory) And String.IsNullOrEmpty(Value) Then
                m_SubCategory = Value
                NotifyPropertyChanged("SubCategory")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SubCategory) AndAlso Not Value.Equals(m_SubCategory) Then
                m_SubCategory = Value
                NotifyPropertyChanged("SubCategory")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Store_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' A Nullable decimal like the other IDs, so fractional values such as 3.5 are accepted and
    ''' stored as given. Only equality decides whether the field changes.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    'DataLength [-1]
    'DataType System.String
    'Length [2147483647]
    'Type varchar
    'AllowDBNull True
    Dim m_Void_YN As String

    ''' <summary>
    ''' Any non-empty marker is stored. As with all string setters, once the field holds "", an
    ''' assignment of Nothing is ignored and the field stays "".
    ''' </summary>
    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Void_YN) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(Value) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Void_YN) AndAlso Not Value.Equals(m_Void_YN) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Vendor_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Vendor_ID and Vendor_Name_TX are independent. Setting one never touches the other, and
    ''' LoadDataFromDto assigns the ID first and the name second.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    'DataLength [-1]
    'DataType System.String
    'Length [2147483647]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Vendor_Name_TX As String

    ''' <summary>
    ''' The setter places no length limit on the text, so text of any length is stored and compared
    ''' in full.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    'DataLength [100]
    'DataType System.String
    'Length [200]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Style_TX As String

    ''' <summary>
    ''' With "Slim" stored, assigning "" matches the second branch: the field becomes "" and
    ''' Style_TX is raised. A later Nothing is then ignored, because both count as empty.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Size_TX As String

    ''' <summary>
    ''' Size text is kept as entered, so "10" and "10.0" are different strings here and switching
    ''' between them notifies.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Unit_Name_TX As String

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Name_TX As String

    ''' <summary>
    ''' Name_TX follows the same string rules and is not linked to Vendor_Name_TX or
    ''' Cust_Group_Name_TX anywhere in this class.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Color_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Color_ID and ColorName are two independent columns: setting Color_ID to Nothing leaves
    ''' ColorName as it was.
    ''' </summary>
    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return m_Color_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Mfg_ID As System.Nullable(Of Decimal)

    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    'DataLength [100]
    'DataType System.String
    'Length [200]
    'Type nvarchar
    'AllowDBNull True
    Dim m_ColorName As String

    Public Property ColorName() As String
        Get
            Return m_ColorName
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ColorName) Then
                m_ColorName = Value
                NotifyPropertyChanged("ColorName")
            ElseIf Not String.IsNullOrEmpty(m_ColorName) And String.IsNullOrEmpty(Value) Then
                m_ColorName = Value
                NotifyPropertyChanged("ColorName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ColorName) AndAlso Not Value.Equals(m_ColorName) Then
                m_ColorName = Value
                NotifyPropertyChanged("ColorName")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Qty As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Negative and fractional quantities are stored as given, because the setter only compares
    ''' values. -1 replacing 1 is a change and notifies.
    ''' </summary>
    Public Property Qty() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty.HasValue Then
                Return Nothing
            Else
                Return m_Qty.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Qty.HasValue Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf m_Qty.HasValue And Not Value.HasValue Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf Value.HasValue AndAlso m_Qty.HasValue AndAlso Not Value.Equals(m_Qty) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property

    'DataLength [3]
    'DataType System.DateTime
    'Length [3]
    'Type datetime
    'AllowDBNull True
    Dim m_Sale_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' DateTime equality compares ticks only. A value that differs from the stored one only in
    ''' DateTimeKind counts as equal, so the stored value, with its kind, is kept.
    ''' </summary>
    Public Property Sale_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Sale_DT.HasValue Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue And Not m_Sale_DT.HasValue Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not Value.HasValue Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf Value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not Value.Equals(m_Sale_DT) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property

    'DataLength [-1]
    'DataType System.String
    'Length [2147483647]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Custom As String

    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Custom) Then
                m_Custom = Value
                NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(Value) Then
                m_Custom = Value
                NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not Value.Equals(m_Custom) Then
                m_Custom = Value
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property

    'DataLength [9]
    'DataType System.Decimal
    'Length [9]
    'Type decimal
    'AllowDBNull True
    Dim m_Cost_Nr As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Stored separately from the price fields; no margin or total is derived from it in this
    ''' class.
    ''' </summary>
    Public Property Cost_Nr() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost_Nr.HasValue Then
                Return Nothing
            Else
                Return m_Cost_Nr.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Cost_Nr.HasValue Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
            ElseIf m_Cost_Nr.HasValue And Not Value.HasValue Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
            ElseIf Value.HasValue AndAlso m_Cost_Nr.HasValue AndAlso Not Value.Equals(m_Cost_Nr) Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
            End If
        End Set
    End Property

    'DataLength [50]
    'DataType System.String
    'Length [100]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Ref_Item_CD As String

    ''' <summary>
    ''' Same string rules: "" arriving over Nothing is ignored, and any non-empty code that differs
    ''' by even one character replaces the stored one.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    'DataLength [-1]
    'DataType System.String
    'Length [2147483647]
    'Type varchar
    'AllowDBNull True
    Dim m_exclude_from_report_yn As String

    ''' <summary>
    ''' Held only as text: nothing in this class filters or branches on it, and the setter treats ""
    ''' and Nothing alike.
    ''' </summary>
    Public Property exclude_from_report_yn() As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_exclude_from_report_yn) Then
                m_exclude_from_report_yn = Value
                NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf Not String.IsNullOrEmpty(m_exclude_from_report_yn) And String.IsNullOrEmpty(Value) Then
                m_exclude_from_report_yn = Value
                NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_exclude_from_report_yn) AndAlso Not Value.Equals(m_exclude_from_report_yn) Then
                m_exclude_from_report_yn = Value
                NotifyPropertyChanged("exclude_from_report_yn")
            End If
        End Set
    End Property

    'DataLength [3]
    'DataType System.DateTime
    'Length [3]
    'Type datetime
    'AllowDBNull True
    Dim m_Sale_Dtl_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' Kept apart from Sale_DT: neither setter reads the other, so the two dates can differ freely.
    ''' </summary>
    Public Property Sale_Dtl_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Sale_Dtl_DT.HasValue Then
                Return Nothing
            Else
                Return m_Sale_Dtl_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue And Not m_Sale_Dtl_DT.HasValue Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf m_Sale_Dtl_DT.HasValue And Not Value.HasValue Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf Value.HasValue AndAlso m_Sale_Dtl_DT.HasValue AndAlso Not Value.Equals(m_Sale_Dtl_DT) Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Inventory_Qty_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Independent of Qty: changing Qty does not adjust this value, and each keeps its own Old and
    ''' Org copies.
    ''' </summary>
    Public Property Inventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Qty_NR.HasValue Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf m_Inventory_Qty_NR.HasValue And Not Value.HasValue Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Inventory_Qty_NR.HasValue AndAlso Not Value.Equals(m_Inventory_Qty_NR) Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Reg_Num_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Same Nullable rule: 2 and 2.00 are equal, so re-assigning the same register number with a
    ''' different scale raises nothing.
    ''' </summary>
    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Reg_Num_NR.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Num_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Reg_Num_NR.HasValue Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR.HasValue And Not Value.HasValue Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not Value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' This ID and Cust_Group_Name_TX are loaded, copied and cloned side by side, but this class
    ''' never checks one against the other.
    ''' </summary>
    Public Property Ref_Cust_Group_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Cust_Group_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Cust_Group_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ref_Cust_Group_ID.HasValue Then
                m_Ref_Cust_Group_ID = Value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            ElseIf m_Ref_Cust_Group_ID.HasValue And Not Value.HasValue Then
                m_Ref_Cust_Group_ID = Value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            ElseIf Value.HasValue AndAlso m_Ref_Cust_Group_ID.HasValue AndAlso Not Value.Equals(m_Ref_Cust_Group_ID) Then
                m_Ref_Cust_Group_ID = Value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            End If
        End Set
    End Property

    'DataLength [100]
    'DataType System.String
    'Length [200]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Cust_Group_Name_TX As String

    Public Property Cust_Group_Name_TX() As String
        Get
            Return m_Cust_Group_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Group_Name_TX) Then
                m_Cust_Group_Name_TX = Value
                NotifyPropertyChanged("Cust_Group_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Cust_Group_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Cust_Group_Name_TX = Value
                NotifyPropertyChanged("Cust_Group_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Group_Name_TX) AndAlso Not Value.Equals(m_Cust_Group_Name_TX) Then
                m_Cust_Group_Name_TX = Value
                NotifyPropertyChanged("Cust_Group_Name_TX")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull True
    Dim m_Lines As System.Nullable(Of Decimal)

    ''' <summary>
    ''' A Nullable decimal, so 3 and 3.0 compare equal, and assigning one over the other is ignored.
    ''' </summary>
    Public Property Lines() As System.Nullable(Of Decimal)
        Get
            If Not m_Lines.HasValue Then
                Return Nothing
            Else
                Return m_Lines.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Lines.HasValue Then
                m_Lines = Value
                NotifyPropertyChanged("Lines")
            ElseIf m_Lines.HasValue And Not Value.HasValue Then
                m_Lines = Value
                NotifyPropertyChanged("Lines")
            ElseIf Value.HasValue AndAlso m_Lines.HasValue AndAlso Not Value.Equals(m_Lines) Then
                m_Lines = Value
                NotifyPropertyChanged("Lines")
            End If
        End Set
    End Property

    'DataLength [-1]
    'DataType System.String
    'Length [2147483647]
    'Type nvarchar
    'AllowDBNull True
    Dim m_Modifiers_TX As String

    ''' <summary>
    ''' Last column in every list. The long constructor, both snapshots, LoadDataFromDto, GetDto and
    ''' GetClone each name every column by hand, so a new column must be added to each of those
    ''' places and to the m_Old and m_Org fields.
    ''' </summary>
    Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Modifiers_TX) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
            ElseIf Not String.IsNullOrEmpty(m_Modifiers_TX) And String.IsNullOrEmpty(Value) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Modifiers_TX) AndAlso Not Value.Equals(m_Modifiers_TX) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
            End If
        End Set
    End Property

    'DataLength [19]
    'DataType System.Decimal
    'Length [19]
    'Type decimal
    'AllowDBNull False
    Dim m_OldItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot: written only by BeginEdit and read only by CancelEdit. Between edits it still
    ''' holds the values from the last BeginEdit. Each m_Old field pairs with the current field of
    ''' the same column name.
    ''' </summary>
    Dim m_OldSKU_TX As String
    Dim m_OldExtPrice As System.Nullable(Of Decimal)
    Dim m_OldReg_Sell_Price_NR As System.Nullable(Of Decimal)
    Dim m_OldTax_YN As String
    Dim m_OldDept_ID As System.Nullable(Of Decimal)
    Dim m_OldCategory_ID As System.Nullable(Of Decimal)
    Dim m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Dim m_OldAccount_Tx As String
    Dim m_OldDept As String
    Dim m_OldCategory As String
    Dim m_OldSubCategory As String
    Dim m_OldStore_ID As System.Nullable(Of Decimal)
    Dim m_OldVoid_YN As String
    Dim m_OldVendor_ID As System.Nullable(Of Decimal)
    Dim m_OldVendor_Name_TX As String
    Dim m_OldStyle_TX As String
    Dim m_OldSize_TX As String
    Dim m_OldUnit_Name_TX As String
    Dim m_OldName_TX As String
    Dim m_OldColor_ID As System.Nullable(Of Decimal)
    Dim m_OldMfg_ID As System.Nullable(Of Decimal)
    Dim m_OldColorName As String
    Dim m_OldQty As System.Nullable(Of Decimal)
    Dim m_OldSale_DT As System.Nullable(Of DateTime)
    Dim m_OldCustom As String
    Dim m_OldCost_Nr As System.Nullable(Of Decimal)
    Dim m_OldRef_Item_CD As String
    Dim m_Oldexclude_from_report_yn As String
    Dim m_OldSale_Dtl_DT As System.Nullable(Of DateTime)
    Dim m_OldInventory_Qty_NR As System.Nullable(Of Decimal)
    Dim m_OldReg_Num_NR As System.Nullable(Of Decimal)
    Dim m_OldRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Dim m_OldCust_Group_Name_TX As String
    Dim m_OldLines As System.Nullable(Of Decimal)
    Dim m_OldModifiers_TX As String

'DataLength [19]
'DataType System.Decimal
'Length [19]
'Type decimal
'AllowDBNull False
    Dim m_OrgItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted snapshot: written only by AcceptChanges and exposed read-only through the Original
    ''' properties. Until the first AcceptChanges, every field here is Nothing.
    ''' </summary>
    Dim m_OrgSKU_TX As String
    Dim m_OrgExtPrice As System.Nullable(Of Decimal)
    Dim m_OrgReg_Sell_Price_NR As System.Nullable(Of Decimal)
    Dim m_OrgTax_YN As String
    Dim m_OrgDept_ID As System.Nullable(Of Decimal)
    Dim m_OrgCategory_ID As System.Nullable(Of Decimal)
    Dim m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Dim m_OrgAccount_Tx As String
    Dim m_OrgDept As String
    Dim m_OrgCategory As String
    Dim m_OrgSubCategory As String
    Dim m_OrgStore_ID As System.Nullable(Of Decimal)
    Dim m_OrgVoid_YN As String
    Dim m_OrgVendor_ID As System.Nullable(Of Decimal)
    Dim m_OrgVendor_Name_TX As String
    Dim m_OrgStyle_TX As String
    Dim m_OrgSize_TX As String
    Dim m_OrgUnit_Name_TX As String
    Dim m_OrgName_TX As String
    Dim m_OrgColor_ID As System.Nullable(Of Decimal)
    Dim m_OrgMfg_ID As System.Nullable(Of Decimal)
    Dim m_OrgColorName As String
    Dim m_OrgQty As System.Nullable(Of Decimal)
    Dim m_OrgSale_DT As System.Nullable(Of DateTime)
    Dim m_OrgCustom As String
    Dim m_OrgCost_Nr As System.Nullable(Of Decimal)
    Dim m_OrgRef_Item_CD As String
    Dim m_Orgexclude_from_report_yn As String
    Dim m_OrgSale_Dtl_DT As System.Nullable(Of DateTime)
    Dim m_OrgInventory_Qty_NR As System.Nullable(Of Decimal)
    Dim m_OrgReg_Num_NR As System.Nullable(Of Decimal)
    Dim m_OrgRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Dim m_OrgCust_Group_Name_TX As String
    Dim m_OrgLines As System.Nullable(Of Decimal)
    Dim m_OrgModifiers_TX As String

    ''' <summary>
    ''' Each Original property returns its m_Org field as stored at the last AcceptChanges. After a
    ''' load with Accept False, or after the long constructor, these still hold earlier values or
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    ''' <summary>
    ''' Returns the raw field, so it can be Nothing or an empty string, depending on what SKU_TX
    ''' held when AcceptChanges ran.
    ''' </summary>
    Public ReadOnly Property OriginalSKU_TX() As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalExtPrice() As System.Nullable(Of Decimal)
        Get
            Return m_OrgExtPrice
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Sell_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgReg_Sell_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccount_Tx() As String
        Get
            Return m_OrgAccount_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property

    Public ReadOnly Property OriginalSubCategory() As String
        Get
            Return m_OrgSubCategory
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVoid_YN() As String
        Get
            Return m_OrgVoid_YN
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColorName() As String
        Get
            Return m_OrgColorName
        End Get
    End Property

    Public ReadOnly Property OriginalQty() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty
        End Get
    End Property

    ''' <summary>
    ''' Holds the DateTime exactly as the field held it at acceptance, kind included.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCustom() As String
        Get
            Return m_OrgCustom
        End Get
    End Property

    Public ReadOnly Property OriginalCost_Nr() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

    Public ReadOnly Property Originalexclude_from_report_yn() As String
        Get
            Return m_Orgexclude_from_report_yn
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgSale_Dtl_DT
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Cust_Group_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Cust_Group_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Group_Name_TX() As String
        Get
            Return m_OrgCust_Group_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLines() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLines
        End Get
    End Property

    ''' <summary>
    ''' There is no setter: only AcceptChanges moves this value, by copying the current
    ''' Modifiers_TX.
    ''' </summary>
    Public ReadOnly Property OriginalModifiers_TX() As String
        Get
            Return m_OrgModifiers_TX
        End Get
    End Property

    ''' <summary>
    ''' Always Nothing. The only identifier this class carries itself is DtoGUID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing 'No primary key
        End Get
    End Property

    ''' <summary>
    ''' Overload that always accepts the loaded values, so the Original properties match the dto
    ''' afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Sales)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies the dto into this instance through the property setters, so each setter's change-only
    ''' rule applies. A column already equal to the dto value is left untouched, and an empty string
    ''' in the dto does not replace a Nothing field. A Nothing dto throws at the first member read,
    ''' after StartDataLoad has already run.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Sales, ByVal Accept As Boolean)

        ' StartDataLoad and EndDataLoad bracket every column assignment; new assignments belong
        ' between the two calls.
        StartDataLoad()
        ' The loaded dto is kept until GetDto replaces it.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before any column is assigned.
        IsDeleted = dto.IsDeleted
        ' With 7 stored and the dto carrying 7.0, the setter finds them equal and keeps 7. This
        ' applies to every Nullable column below.
        Item_ID = dto.Item_ID
        SKU_TX = dto.SKU_TX
        ExtPrice = dto.ExtPrice
        Reg_Sell_Price_NR = dto.Reg_Sell_Price_NR
        Tax_YN = dto.Tax_YN
        Dept_ID = dto.Dept_ID
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Account_Tx = dto.Account_Tx
        Dept = dto.Dept
        Category = dto.Category
        SubCategory = dto.SubCategory
        Store_ID = dto.Store_ID
        Void_YN = dto.Void_YN
        Vendor_ID = dto.Vendor_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Unit_Name_TX = dto.Unit_Name_TX
        Name_TX = dto.Name_TX
        Color_ID = dto.Color_ID
        Mfg_ID = dto.Mfg_ID
        ColorName = dto.ColorName
        Qty = dto.Qty
        Sale_DT = dto.Sale_DT
        Custom = dto.Custom
        Cost_Nr = dto.Cost_Nr
        Ref_Item_CD = dto.Ref_Item_CD
        exclude_from_report_yn = dto.exclude_from_report_yn
        Sale_Dtl_DT = dto.Sale_Dtl_DT
        Inventory_Qty_NR = dto.Inventory_Qty_NR
        Reg_Num_NR = dto.Reg_Num_NR
        Ref_Cust_Group_ID = dto.Ref_Cust_Group_ID
        Cust_Group_Name_TX = dto.Cust_Group_Name_TX
        Lines = dto.Lines
        Modifiers_TX = dto.Modifiers_TX
        EndDataLoad()
        ' Accepting after EndDataLoad makes the accepted snapshot match the freshly loaded values.
        ' With Accept False, the Original properties keep whatever the last AcceptChanges stored.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded last, after acceptance, regardless of Accept.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on each call from the current property values, not from the accepted
    ''' snapshot, so the Original values are not sent.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_Sales

        m_Dto = New PosCommon.dtoV_Sales()
        ' The Guid is copied as is, so a row loaded from a dto returns a dto with the same
        ' DtoGUID.
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted travels both ways, so a row loaded as deleted goes back out flagged deleted.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted row that was also edited gets IsInserted True
        ' and leaves HasChanges at the dto's default. Only a row that is not inserted can be
        ' flagged HasChanges, and a row that is neither leaves both flags at their defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' The getters return the stored fields unchanged, so Nothing and empty strings pass to the
        ' dto exactly as held.
        m_Dto.Item_ID = Item_ID
        m_Dto.SKU_TX = SKU_TX
        m_Dto.ExtPrice = ExtPrice
        m_Dto.Reg_Sell_Price_NR = Reg_Sell_Price_NR
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Account_Tx = Account_Tx
        m_Dto.Dept = Dept
        m_Dto.Category = Category
        m_Dto.SubCategory = SubCategory
        m_Dto.Store_ID = Store_ID
        m_Dto.Void_YN = Void_YN
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Name_TX = Name_TX
        m_Dto.Color_ID = Color_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.ColorName = ColorName
        m_Dto.Qty = Qty
        ' Dates pass through unchanged, with the same ticks and kind as the field.
        m_Dto.Sale_DT = Sale_DT
        m_Dto.Custom = Custom
        m_Dto.Cost_Nr = Cost_Nr
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.exclude_from_report_yn = exclude_from_report_yn
        m_Dto.Sale_Dtl_DT = Sale_Dtl_DT
        m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
        m_Dto.Reg_Num_NR = Reg_Num_NR
        m_Dto.Ref_Cust_Group_ID = Ref_Cust_Group_ID
        m_Dto.Cust_Group_Name_TX = Cust_Group_Name_TX
        m_Dto.Lines = Lines
        m_Dto.Modifiers_TX = Modifiers_TX
        ' Child dtos are gathered after all columns are copied, by which time m_Dto already refers
        ' to the new dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Produces an independent copy of the column values for use as a new row.
    ''' </summary>
    Public Function GetClone() As V_Sales

        ' Uses the parameterless constructor, so the clone runs LoadNew and gets ItemCount 1. Each
        ' column then goes through its setter on a blank instance: every non-empty value is stored
        ' and notified, while an empty string stays Nothing in the clone. IsDeleted, Quarter_Year,
        ' ItemCount, ParentList and both snapshots are not copied. The fresh Guid keeps the
        ' clone's dto identity apart from the source.
        Return New V_Sales() With {.DtoGUID = System.Guid.NewGuid(),
    .Item_ID = Item_ID,
    .SKU_TX = SKU_TX,
    .ExtPrice = ExtPrice,
    .Reg_Sell_Price_NR = Reg_Sell_Price_NR,
    .Tax_YN = Tax_YN,
    .Dept_ID = Dept_ID,
    .Category_ID = Category_ID,
    .Sub_Category_ID = Sub_Category_ID,
    .Account_Tx = Account_Tx,
    .Dept = Dept,
    .Category = Category,
    .SubCategory = SubCategory,
    .Store_ID = Store_ID,
    .Void_YN = Void_YN,
    .Vendor_ID = Vendor_ID,
    .Vendor_Name_TX = Vendor_Name_TX,
    .Style_TX = Style_TX,
    .Size_TX = Size_TX,
    .Unit_Name_TX = Unit_Name_TX,
    .Name_TX = Name_TX,
    .Color_ID = Color_ID,
    .Mfg_ID = Mfg_ID,
    .ColorName = ColorName,
    .Qty = Qty,
    .Sale_DT = Sale_DT,
    .Custom = Custom,
    .Cost_Nr = Cost_Nr,
    .Ref_Item_CD = Ref_Item_CD,
    .exclude_from_report_yn = exclude_from_report_yn,
    .Sale_Dtl_DT = Sale_Dtl_DT,
    .Inventory_Qty_NR = Inventory_Qty_NR,
    .Reg_Num_NR = Reg_Num_NR,
    .Ref_Cust_Group_ID = Ref_Cust_Group_ID,
    .Cust_Group_Name_TX = Cust_Group_Name_TX,
    .Lines = Lines,
    .Modifiers_TX = Modifiers_TX}
    End Function

End Class
