' Holds one row of a customer sales detail report as an editable business object built on
' BaseBizDataObject, and moves its thirty-one values to and from dtoV_CustomerSalesDetailReport.
' Each value is kept in three fields: the current value, an Old copy taken by BeginEdit and
' restored by CancelEdit, and an Org copy taken by AcceptChanges and exposed through the Original
' read-only properties. LoadDataFromDto feeds the current values through the property setters,
' which notify only when a value really differs, and then by default accepts them as the new
' baseline. GetDto and GetClone read the current values back out.
#Region " imports "

Imports System
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon
#End Region 'imports

''' <summary>
''' Every value is copied by name, one line at a time, in the full constructor, AcceptChanges,
''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone. Adding or renaming a value
''' therefore means adding its current, Old and Org fields and extending each of these members. A
''' value left out of one of them is silently not snapshotted, restored, loaded or exported.
''' </summary>
Public Class V_CustomerSalesDetailReport
    Inherits BaseBizDataObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Identity carried to and from the DTO. LoadDataFromDto takes it from the DTO and GetDto
    ''' writes it back unchanged. GetClone gives the copy a new Guid, so a clone never shares this
    ''' identity with its source.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO last passed to LoadDataFromDto until GetDto replaces it with the DTO that call
    ''' builds. The field keeps only the most recent one.
    ''' </summary>
    Private m_Dto As dtoV_CustomerSalesDetailReport
    ''' <summary>
    ''' Current values. Nothing means the row has no value. The property setters write here and
    ''' decide when to notify. The full constructor, CancelEdit and AcceptChanges read or write
    ''' these fields directly and raise no notification.
    ''' </summary>
    Private m_Cust_ID, m_Item_ID, m_ExtPrice, m_Dept_ID, m_Category_ID, m_Sub_Category_ID, m_Store_ID, m_Color_ID, m_Mfg_ID, m_Qty, m_Cost_Nr, m_Expr1, m_Sale_ID, m_POS_SALE_NR As Nullable(Of Decimal), m_Sale_DT As Nullable(Of Date)
    Private m_CustName, m_SKU_TX, m_Dept, m_Category, m_SubCategory, m_Vendor_Name_TX, m_Style_TX, m_Size_TX, m_Name_TX, m_ColorName, m_Custom, m_Ref_Item_CD, m_Exclude_From_Report_YN, m_Unit_Name_TX, m_storename, m_Ref_Customer_CD As String
    ''' <summary>
    ''' Edit snapshot of the current values. It is filled only by the first BeginEdit of an edit and
    ''' read only by CancelEdit. Outside an edit it may still hold values from an earlier edit.
    ''' </summary>
    Private m_OldCust_ID, m_OldItem_ID, m_OldExtPrice, m_OldDept_ID, m_OldCategory_ID, m_OldSub_Category_ID, m_OldStore_ID, m_OldColor_ID, m_OldMfg_ID, m_OldQty, m_OldCost_Nr, m_OldExpr1, m_OldSale_ID, m_OldPOS_SALE_NR As Nullable(Of Decimal), m_OldSale_DT As Nullable(Of Date)
    Private m_OldCustName, m_OldSKU_TX, m_OldDept, m_OldCategory, m_OldSubCategory, m_OldVendor_Name_TX, m_OldStyle_TX, m_OldSize_TX, m_OldName_TX, m_OldColorName, m_OldCustom, m_OldRef_Item_CD, m_OldExclude_From_Report_YN, m_OldUnit_Name_TX, m_Oldstorename, m_OldRef_Customer_CD As String
    ''' <summary>
    ''' Accepted baseline returned by the Original properties. Within this class these fields are
    ''' assigned only in AcceptChanges. Until that runs once they stay Nothing, even when the
    ''' current values are set.
    ''' </summary>
    Private m_OrgCust_ID, m_OrgItem_ID, m_OrgExtPrice, m_OrgDept_ID, m_OrgCategory_ID, m_OrgSub_Category_ID, m_OrgStore_ID, m_OrgColor_ID, m_OrgMfg_ID, m_OrgQty, m_OrgCost_Nr, m_OrgExpr1, m_OrgSale_ID, m_OrgPOS_SALE_NR As Nullable(Of Decimal), m_OrgSale_DT As Nullable(Of Date)
    Private m_OrgCustName, m_OrgSKU_TX, m_OrgDept, m_OrgCategory, m_OrgSubCategory, m_OrgVendor_Name_TX, m_OrgStyle_TX, m_OrgSize_TX, m_OrgName_TX, m_OrgColorName, m_OrgCustom, m_OrgRef_Item_CD, m_OrgExclude_From_Report_YN, m_OrgUnit_Name_TX, m_Orgstorename, m_OrgRef_Customer_CD As String
    ''' <summary>
    ''' Friend so that code in the same assembly, such as the owning collection, can set it without
    ''' the property. CancelEdit uses it to take an abandoned new row out of its list. It is Nothing
    ''' for a row that is not in a list.
    ''' </summary>
    Friend m_ParentList As V_CustomerSalesDetailReportCollection

#End Region 'Class Member Declarations
#Region " Constructors "
    ''' <summary>
    ''' Starts the object through the inherited LoadNew, unlike the full constructor below, which
    ''' skips it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Parameters are taken in the order shown and several neighbours share a type, for example
    ''' nDept_ID, nCategory_ID and nSub_Category_ID. Swapped arguments of the same type therefore
    ''' still compile. Values are written straight to the fields, so no notification is raised and
    ''' LoadNew is not called. The Org and Old snapshots stay Nothing, so every Original property
    ''' returns Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(nCust_ID As Nullable(Of Decimal), _
                    nCustName As String, _
                    nItem_ID As Nullable(Of Decimal), _
                    nSKU_TX As String, _
                    nExtPrice As Nullable(Of Decimal), _
                    nDept_ID As Nullable(Of Decimal), _
                    nCategory_ID As Nullable(Of Decimal), _
                    nSub_Category_ID As Nullable(Of Decimal), _
                    nDept As String, _
                    nCategory As String, _
                    nSubCategory As String, _
                    nStore_ID As Nullable(Of Decimal), _
                    nVendor_Name_TX As String, _
                    nStyle_TX As String, _
                    nSize_TX As String, _
                    nName_TX As String, _
                    nColor_ID As Nullable(Of Decimal), _
                    nMfg_ID As Nullable(Of Decimal), _
                    nColorName As String, _
                    nQty As Nullable(Of Decimal), _
                    nCustom As String, _
                    nCost_Nr As Nullable(Of Decimal), _
                    nRef_Item_CD As String, _
                    nExclude_From_Report_YN As String, _
                    nUnit_Name_TX As String, _
                    nExpr1 As Nullable(Of Decimal), _
                    nstorename As String, _
                    nSale_DT As Nullable(Of Date), _
                    nRef_Customer_CD As String, _
                    nSale_ID As Nullable(Of Decimal), _
                    nPOS_SALE_NR As Nullable(Of Decimal))
        MyBase.New()

        m_Cust_ID = nCust_ID
        m_CustName = nCustName
        m_Item_ID = nItem_ID
        m_SKU_TX = nSKU_TX
        m_ExtPrice = nExtPrice
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Dept = nDept
        m_Category = nCategory
        m_SubCategory = nSubCategory
        m_Store_ID = nStore_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Name_TX = nName_TX
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_ColorName = nColorName
        m_Qty = nQty
        m_Custom = nCustom
        m_Cost_Nr = nCost_Nr
        m_Ref_Item_CD = nRef_Item_CD
        m_Exclude_From_Report_YN = nExclude_From_Report_YN
        m_Unit_Name_TX = nUnit_Name_TX
        m_Expr1 = nExpr1
        m_storename = nstorename
        m_Sale_DT = nSale_DT
        m_Ref_Customer_CD = nRef_Customer_CD
        m_Sale_ID = nSale_ID
        m_POS_SALE_NR = nPOS_SALE_NR

    End Sub

#End Region 'Constructors
#Region " Parent Child Bindings "
    ''' <summary>
    ''' Plain reference to the owning list, with no notification. Setting it to Nothing stops
    ''' CancelEdit from removing a new row from any list.
    ''' </summary>
    Public Property ParentList() As V_CustomerSalesDetailReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_CustomerSalesDetailReportCollection)
            m_ParentList = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Makes the current values the new baseline that the Original properties report. The Org
    ''' fields are filled before the base AcceptChanges is called. The Old snapshot and the
    ''' m_Editing flag are not touched, so an open edit can still be cancelled back to its pre-edit
    ''' values after accepting.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCust_ID = m_Cust_ID
        m_OrgCustName = m_CustName
        m_OrgItem_ID = m_Item_ID
        m_OrgSKU_TX = m_SKU_TX
        m_OrgExtPrice = m_ExtPrice
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSubCategory = m_SubCategory
        m_OrgStore_ID = m_Store_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgName_TX = m_Name_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColorName = m_ColorName
        m_OrgQty = m_Qty
        m_OrgCustom = m_Custom
        m_OrgCost_Nr = m_Cost_Nr
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgExpr1 = m_Expr1
        m_Orgstorename = m_storename
        m_OrgSale_DT = m_Sale_DT
        m_OrgRef_Customer_CD = m_Ref_Customer_CD
        m_OrgSale_ID = m_Sale_ID
        m_OrgPOS_SALE_NR = m_POS_SALE_NR
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Snapshots only on the first call of an edit. Example: Qty is 1, BeginEdit, Qty is set to 2,
    ''' BeginEdit again, Qty is set to 3, then CancelEdit restores 1, not 2.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldCust_ID = m_Cust_ID
            m_OldCustName = m_CustName
            m_OldItem_ID = m_Item_ID
            m_OldSKU_TX = m_SKU_TX
            m_OldExtPrice = m_ExtPrice
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSubCategory = m_SubCategory
            m_OldStore_ID = m_Store_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldName_TX = m_Name_TX
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldColorName = m_ColorName
            m_OldQty = m_Qty
            m_OldCustom = m_Custom
            m_OldCost_Nr = m_Cost_Nr
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldExpr1 = m_Expr1
            m_Oldstorename = m_storename
            m_OldSale_DT = m_Sale_DT
            m_OldRef_Customer_CD = m_Ref_Customer_CD
            m_OldSale_ID = m_Sale_ID
            m_OldPOS_SALE_NR = m_POS_SALE_NR
        End If
        ' Set after the snapshot step, so further calls before CancelEdit keep the first snapshot.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores by writing the fields directly, not through the setters, so the restored values
    ''' raise no property change notification. Nothing is restored when no edit is open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Cust_ID = m_OldCust_ID
            m_CustName = m_OldCustName
            m_Item_ID = m_OldItem_ID
            m_SKU_TX = m_OldSKU_TX
            m_ExtPrice = m_OldExtPrice
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_SubCategory = m_OldSubCategory
            m_Store_ID = m_OldStore_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Name_TX = m_OldName_TX
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_ColorName = m_OldColorName
            m_Qty = m_OldQty
            m_Custom = m_OldCustom
            m_Cost_Nr = m_OldCost_Nr
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Expr1 = m_OldExpr1
            m_storename = m_Oldstorename
            m_Sale_DT = m_OldSale_DT
            m_Ref_Customer_CD = m_OldRef_Customer_CD
            m_Sale_ID = m_OldSale_ID
            m_POS_SALE_NR = m_OldPOS_SALE_NR
        End If
        ' This check sits outside the m_Editing test. A new row that has a parent list is removed
        ' from it whenever CancelEdit runs, even without a prior BeginEdit.
        If m_NewObject AndAlso Not (m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Plain value with no change notification, unlike the report values below.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns a new Nullable that holds the same Decimal; CType from Decimal to Decimal
    ''' changes nothing. An empty field returns Nothing.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If (m_Cust_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Cust_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            ' Notifies only on a real change, in three cases: Nothing to a value, a value to
            ' Nothing, or one value to a different value. Setting 5 over 5, or Nothing over
            ' Nothing, matches no branch, so no assignment and no notification. The plain And
            ' evaluates both sides, which costs nothing here because neither side has side
            ' effects.
            If (value IsNot Nothing And m_Cust_ID Is Nothing) Then
                m_Cust_ID = value
                MyBase.NotifyPropertyChanged("Cust_ID")
            ElseIf (m_Cust_ID IsNot Nothing And value Is Nothing) Then
                m_Cust_ID = value
                MyBase.NotifyPropertyChanged("Cust_ID")
            ElseIf (value IsNot Nothing AndAlso m_Cust_ID IsNot Nothing AndAlso Not value.Equals(m_Cust_ID)) Then
                m_Cust_ID = value
                MyBase.NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String values follow one pattern in every string property: Nothing and the empty string
    ''' count as the same value.
    ''' </summary>
    Public Property CustName() As String
        Get
            Return m_CustName
        End Get
        Set(value As String)
            ' Example: the field is Nothing and the value is "". The value is empty, so the first
            ' branch fails. The field is empty, so the second fails. The third needs both
            ' non-empty. The field therefore stays Nothing with no notification, and likewise a
            ' field holding "" stays "" when set to Nothing.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CustName)) Then
                m_CustName = value
                MyBase.NotifyPropertyChanged("CustName")
            ElseIf (Not String.IsNullOrEmpty(m_CustName) And String.IsNullOrEmpty(value)) Then
                m_CustName = value
                MyBase.NotifyPropertyChanged("CustName")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CustName) AndAlso Not value.Equals(m_CustName)) Then
                m_CustName = value
                MyBase.NotifyPropertyChanged("CustName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the Cust_ID pattern. The name passed to NotifyPropertyChanged is a literal, so
    ''' renaming this property means updating the string as well, or listeners keyed on the name
    ''' miss the change.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If (m_Item_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Item_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Item_ID Is Nothing) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID IsNot Nothing And value Is Nothing) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf (value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Not value.Equals(m_Item_ID)) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No trimming or case folding is applied. "ABC" and "abc" are different SKU_TX values and
    ''' switching between them notifies.
    ''' </summary>
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SKU_TX)) Then
                m_SKU_TX = value
                MyBase.NotifyPropertyChanged("SKU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_SKU_TX) And String.IsNullOrEmpty(value)) Then
                m_SKU_TX = value
                MyBase.NotifyPropertyChanged("SKU_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) AndAlso Not value.Equals(m_SKU_TX)) Then
                m_SKU_TX = value
                MyBase.NotifyPropertyChanged("SKU_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range check is made. Zero and negative amounts are stored as given, and 0 is a value
    ''' distinct from Nothing, so changing Nothing to 0 notifies.
    ''' </summary>
    Public Property ExtPrice() As Nullable(Of Decimal)
        Get
            If (m_ExtPrice Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_ExtPrice.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_ExtPrice Is Nothing) Then
                m_ExtPrice = value
                MyBase.NotifyPropertyChanged("ExtPrice")
            ElseIf (m_ExtPrice IsNot Nothing And value Is Nothing) Then
                m_ExtPrice = value
                MyBase.NotifyPropertyChanged("ExtPrice")
            ElseIf (value IsNot Nothing AndAlso m_ExtPrice IsNot Nothing AndAlso Not value.Equals(m_ExtPrice)) Then
                m_ExtPrice = value
                MyBase.NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern as Cust_ID. The three identifier properties that follow are
    ''' independent; nothing here keeps Dept_ID, Category_ID and Sub_Category_ID consistent with one
    ''' another or with the Dept, Category and SubCategory texts.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If (m_Dept_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Dept_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Dept_ID Is Nothing) Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID IsNot Nothing And value Is Nothing) Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf (value IsNot Nothing AndAlso m_Dept_ID IsNot Nothing AndAlso Not value.Equals(m_Dept_ID)) Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If (m_Category_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Category_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Category_ID Is Nothing) Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID IsNot Nothing And value Is Nothing) Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            ElseIf (value IsNot Nothing AndAlso m_Category_ID IsNot Nothing AndAlso Not value.Equals(m_Category_ID)) Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If (m_Sub_Category_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Sub_Category_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Sub_Category_ID Is Nothing) Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (m_Sub_Category_ID IsNot Nothing And value Is Nothing) Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (value IsNot Nothing AndAlso m_Sub_Category_ID IsNot Nothing AndAlso Not value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string pattern as CustName. The text is not derived from Dept_ID; each is loaded and
    ''' set on its own.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept)) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value)) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept)) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category)) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value)) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category)) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            End If
        End Set
    End Property

    Public Property SubCategory() As String
        Get
            Return m_SubCategory
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory)) Then
                m_SubCategory = value
                MyBase.NotifyPropertyChanged("SubCategory")
            ElseIf (Not String.IsNullOrEmpty(m_SubCategory) And String.IsNullOrEmpty(value)) Then
                m_SubCategory = value
                MyBase.NotifyPropertyChanged("SubCategory")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SubCategory) AndAlso Not value.Equals(m_SubCategory)) Then
                m_SubCategory = value
                MyBase.NotifyPropertyChanged("SubCategory")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern. A Store_ID of 0 is a stored value, not an empty one.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If (m_Store_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Store_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Store_ID Is Nothing) Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID IsNot Nothing And value Is Nothing) Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf (value IsNot Nothing AndAlso m_Store_ID IsNot Nothing AndAlso Not value.Equals(m_Store_ID)) Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string pattern as CustName. Clearing to either "" or Nothing notifies only when the
    ''' field currently has text.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Vendor_Name_TX = value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = value
                MyBase.NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value)) Then
                m_Style_TX = value
                MyBase.NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX)) Then
                m_Style_TX = value
                MyBase.NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = value
                MyBase.NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value)) Then
                m_Size_TX = value
                MyBase.NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX)) Then
                m_Size_TX = value
                MyBase.NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern as Cust_ID, with its own literal notification name "Color_ID".
    ''' </summary>
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            If (m_Color_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Color_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Color_ID Is Nothing) Then
                m_Color_ID = value
                MyBase.NotifyPropertyChanged("Color_ID")
            ElseIf (m_Color_ID IsNot Nothing And value Is Nothing) Then
                m_Color_ID = value
                MyBase.NotifyPropertyChanged("Color_ID")
            ElseIf (value IsNot Nothing AndAlso m_Color_ID IsNot Nothing AndAlso Not value.Equals(m_Color_ID)) Then
                m_Color_ID = value
                MyBase.NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If (m_Mfg_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Mfg_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Mfg_ID Is Nothing) Then
                m_Mfg_ID = value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            ElseIf (m_Mfg_ID IsNot Nothing And value Is Nothing) Then
                m_Mfg_ID = value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            ElseIf (value IsNot Nothing AndAlso m_Mfg_ID IsNot Nothing AndAlso Not value.Equals(m_Mfg_ID)) Then
                m_Mfg_ID = value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    Public Property ColorName() As String
        Get
            Return m_ColorName
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ColorName)) Then
                m_ColorName = value
                MyBase.NotifyPropertyChanged("ColorName")
            ElseIf (Not String.IsNullOrEmpty(m_ColorName) And String.IsNullOrEmpty(value)) Then
                m_ColorName = value
                MyBase.NotifyPropertyChanged("ColorName")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ColorName) AndAlso Not value.Equals(m_ColorName)) Then
                m_ColorName = value
                MyBase.NotifyPropertyChanged("ColorName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal allows fractional quantities, and equality ignores scale. Setting 2.000 over 2
    ''' raises no notification and keeps 2, while 2.5 over 2 notifies.
    ''' </summary>
    Public Property Qty() As Nullable(Of Decimal)
        Get
            If (m_Qty Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Qty.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Qty Is Nothing) Then
                m_Qty = value
                MyBase.NotifyPropertyChanged("Qty")
            ElseIf (m_Qty IsNot Nothing And value Is Nothing) Then
                m_Qty = value
                MyBase.NotifyPropertyChanged("Qty")
            ElseIf (value IsNot Nothing AndAlso m_Qty IsNot Nothing AndAlso Not value.Equals(m_Qty)) Then
                m_Qty = value
                MyBase.NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom)) Then
                m_Custom = value
                MyBase.NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(value)) Then
                m_Custom = value
                MyBase.NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not value.Equals(m_Custom)) Then
                m_Custom = value
                MyBase.NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern. It is not tied to ExtPrice or Qty; no value here is computed from
    ''' another.
    ''' </summary>
    Public Property Cost_Nr() As Nullable(Of Decimal)
        Get
            If (m_Cost_Nr Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Cost_Nr.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Cost_Nr Is Nothing) Then
                m_Cost_Nr = value
                MyBase.NotifyPropertyChanged("Cost_Nr")
            ElseIf (m_Cost_Nr IsNot Nothing And value Is Nothing) Then
                m_Cost_Nr = value
                MyBase.NotifyPropertyChanged("Cost_Nr")
            ElseIf (value IsNot Nothing AndAlso m_Cost_Nr IsNot Nothing AndAlso Not value.Equals(m_Cost_Nr)) Then
                m_Cost_Nr = value
                MyBase.NotifyPropertyChanged("Cost_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string pattern as CustName, with case-sensitive comparison of the code text.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = value
                MyBase.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value)) Then
                m_Ref_Item_CD = value
                MyBase.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not value.Equals(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = value
                MyBase.NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted; nothing restricts it to particular letters. Because comparison is
    ''' case-sensitive, setting "y" over "Y" counts as a change and notifies.
    ''' </summary>
    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Exclude_From_Report_YN)) Then
                m_Exclude_From_Report_YN = value
                MyBase.NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) And String.IsNullOrEmpty(value)) Then
                m_Exclude_From_Report_YN = value
                MyBase.NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) AndAlso Not value.Equals(m_Exclude_From_Report_YN)) Then
                m_Exclude_From_Report_YN = value
                MyBase.NotifyPropertyChanged("Exclude_From_Report_YN")
            End If
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                MyBase.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Unit_Name_TX = value
                MyBase.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                MyBase.NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern. The property and notification name keep the form Expr1 used by the
    ''' DTO, so both must change together.
    ''' </summary>
    Public Property Expr1() As Nullable(Of Decimal)
        Get
            If (m_Expr1 Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Expr1.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Expr1 Is Nothing) Then
                m_Expr1 = value
                MyBase.NotifyPropertyChanged("Expr1")
            ElseIf (m_Expr1 IsNot Nothing And value Is Nothing) Then
                m_Expr1 = value
                MyBase.NotifyPropertyChanged("Expr1")
            ElseIf (value IsNot Nothing AndAlso m_Expr1 IsNot Nothing AndAlso Not value.Equals(m_Expr1)) Then
                m_Expr1 = value
                MyBase.NotifyPropertyChanged("Expr1")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The lower-case name is used as written in the property, the notification string and the DTO
    ''' member. A binding by name must match that case exactly.
    ''' </summary>
    Public Property storename() As String
        Get
            Return m_storename
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_storename)) Then
                m_storename = value
                MyBase.NotifyPropertyChanged("storename")
            ElseIf (Not String.IsNullOrEmpty(m_storename) And String.IsNullOrEmpty(value)) Then
                m_storename = value
                MyBase.NotifyPropertyChanged("storename")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_storename) AndAlso Not value.Equals(m_storename)) Then
                m_storename = value
                MyBase.NotifyPropertyChanged("storename")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter wraps the same Date value. Date equality compares the full date and time, so
    ''' setting the same day at a different time counts as a change and notifies.
    ''' </summary>
    Public Property Sale_DT() As Nullable(Of Date)
        Get
            If (m_Sale_DT Is Nothing) Then Return Nothing
            Return New Nullable(Of Date)(CType(m_Sale_DT.Value, Date))
        End Get
        Set(value As Nullable(Of Date))
            If (value IsNot Nothing And m_Sale_DT Is Nothing) Then
                m_Sale_DT = value
                MyBase.NotifyPropertyChanged("Sale_DT")
            ElseIf (m_Sale_DT IsNot Nothing And value Is Nothing) Then
                m_Sale_DT = value
                MyBase.NotifyPropertyChanged("Sale_DT")
            ElseIf (value IsNot Nothing AndAlso m_Sale_DT IsNot Nothing AndAlso Not value.Equals(m_Sale_DT)) Then
                m_Sale_DT = value
                MyBase.NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string pattern as CustName. Nothing and "" are interchangeable here, so a blank
    ''' customer code can be stored as either.
    ''' </summary>
    Public Property Ref_Customer_CD() As String
        Get
            Return m_Ref_Customer_CD
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Customer_CD)) Then
                m_Ref_Customer_CD = value
                MyBase.NotifyPropertyChanged("Ref_Customer_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Customer_CD) And String.IsNullOrEmpty(value)) Then
                m_Ref_Customer_CD = value
                MyBase.NotifyPropertyChanged("Ref_Customer_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Customer_CD) AndAlso Not value.Equals(m_Ref_Customer_CD)) Then
                m_Ref_Customer_CD = value
                MyBase.NotifyPropertyChanged("Ref_Customer_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern as Cust_ID. Sale_ID and POS_SALE_NR are separate values, and setting
    ''' one never touches the other.
    ''' </summary>
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            If (m_Sale_ID Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Sale_ID.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_Sale_ID Is Nothing) Then
                m_Sale_ID = value
                MyBase.NotifyPropertyChanged("Sale_ID")
            ElseIf (m_Sale_ID IsNot Nothing And value Is Nothing) Then
                m_Sale_ID = value
                MyBase.NotifyPropertyChanged("Sale_ID")
            ElseIf (value IsNot Nothing AndAlso m_Sale_ID IsNot Nothing AndAlso Not value.Equals(m_Sale_ID)) Then
                m_Sale_ID = value
                MyBase.NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last of the current-value properties; every property from Cust_ID to here is copied in the
    ''' same order by LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Public Property POS_SALE_NR() As Nullable(Of Decimal)
        Get
            If (m_POS_SALE_NR Is Nothing) Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_POS_SALE_NR.Value, Decimal))
        End Get
        Set(value As Nullable(Of Decimal))
            If (value IsNot Nothing And m_POS_SALE_NR Is Nothing) Then
                m_POS_SALE_NR = value
                MyBase.NotifyPropertyChanged("POS_SALE_NR")
            ElseIf (m_POS_SALE_NR IsNot Nothing And value Is Nothing) Then
                m_POS_SALE_NR = value
                MyBase.NotifyPropertyChanged("POS_SALE_NR")
            ElseIf (value IsNot Nothing AndAlso m_POS_SALE_NR IsNot Nothing AndAlso Not value.Equals(m_POS_SALE_NR)) Then
                m_POS_SALE_NR = value
                MyBase.NotifyPropertyChanged("POS_SALE_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the baseline from the last AcceptChanges. Example: after LoadDataFromDto with
    ''' Cust_ID 7, both report 7. Setting Cust_ID to 8 leaves this at 7 until the next
    ''' AcceptChanges. Unlike Cust_ID, it returns the stored Nullable as is.
    ''' </summary>
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    ''' <summary>
    ''' Holds the string exactly as accepted, so it may be "" while the current value is Nothing, or
    ''' the reverse, even though the setter treats the two as equal.
    ''' </summary>
    Public ReadOnly Property OriginalCustName() As String
        Get
            Return m_OrgCustName
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSKU_TX() As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalExtPrice() As Nullable(Of Decimal)
        Get
            Return m_OrgExtPrice
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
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

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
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

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColorName() As String
        Get
            Return m_OrgColorName
        End Get
    End Property

    Public ReadOnly Property OriginalQty() As Nullable(Of Decimal)
        Get
            Return m_OrgQty
        End Get
    End Property

    Public ReadOnly Property OriginalCustom() As String
        Get
            Return m_OrgCustom
        End Get
    End Property

    Public ReadOnly Property OriginalCost_Nr() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalExpr1() As Nullable(Of Decimal)
        Get
            Return m_OrgExpr1
        End Get
    End Property

    Public ReadOnly Property Originalstorename() As String
        Get
            Return m_Orgstorename
        End Get
    End Property

    ''' <summary>
    ''' Baseline sale date and time as last accepted, Nothing before the first AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DT() As Nullable(Of Date)
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Customer_CD() As String
        Get
            Return m_OrgRef_Customer_CD
        End Get
    End Property

    Public ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_SALE_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgPOS_SALE_NR
        End Get
    End Property

    ''' <summary>
    ''' This row has no primary key, so PkId is Nothing for every instance. Anything that matches
    ''' rows by PkId cannot tell two of these apart; DtoGUID is the only per-row identity shown.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so afterwards the Original properties equal the loaded
    ''' values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_CustomerSalesDetailReport)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing. Reading dto.DtoGUID would throw after StartDataLoad has run, and
    ''' EndDataLoad would then not be reached. Values are assigned between StartDataLoad and
    ''' EndDataLoad and always through the property setters.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_CustomerSalesDetailReport, Accept As Boolean)
        MyBase.StartDataLoad()
        ' Keeps the caller's DTO object itself, not a copy of its values, until GetDto replaces
        ' it.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' The deleted flag comes from the DTO before the values are loaded.
        Me.IsDeleted = dto.IsDeleted
        ' Going through the setters means values equal to the current ones raise no notification,
        ' and the empty-string rule applies. Loading "" into a field that is Nothing leaves it
        ' Nothing, so the object may not mirror the DTO exactly in that case.
        Me.Cust_ID = dto.Cust_ID
        Me.CustName = dto.CustName
        Me.Item_ID = dto.Item_ID
        Me.SKU_TX = dto.SKU_TX
        Me.ExtPrice = dto.ExtPrice
        Me.Dept_ID = dto.Dept_ID
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Dept = dto.Dept
        Me.Category = dto.Category
        Me.SubCategory = dto.SubCategory
        Me.Store_ID = dto.Store_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Name_TX = dto.Name_TX
        Me.Color_ID = dto.Color_ID
        Me.Mfg_ID = dto.Mfg_ID
        Me.ColorName = dto.ColorName
        Me.Qty = dto.Qty
        Me.Custom = dto.Custom
        Me.Cost_Nr = dto.Cost_Nr
        Me.Ref_Item_CD = dto.Ref_Item_CD
        Me.Exclude_From_Report_YN = dto.Exclude_From_Report_YN
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Expr1 = dto.Expr1
        Me.storename = dto.storename
        Me.Sale_DT = dto.Sale_DT
        Me.Ref_Customer_CD = dto.Ref_Customer_CD
        Me.Sale_ID = dto.Sale_ID
        Me.POS_SALE_NR = dto.POS_SALE_NR
        MyBase.EndDataLoad()
        ' With Accept False, the Org baseline keeps its earlier values. The Original properties
        ' can then be compared with what was just loaded.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs last, after the values and any acceptance, whichever Accept was passed.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and stores it in m_Dto, dropping the one kept by
    ''' LoadDataFromDto. Two calls return two distinct objects with the same values.
    ''' </summary>
    Public Function GetDto() As dtoV_CustomerSalesDetailReport
        m_Dto = New dtoV_CustomerSalesDetailReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted()
        ' IsInserted wins over HasChanges. A new row that was also edited is marked only as
        ' inserted, and a row that is neither keeps both flags at their defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If


        ' Values are read through the getters, so the DTO receives the current values, never the
        ' Original or Old snapshots.
        m_Dto.Cust_ID = Cust_ID
        m_Dto.CustName = CustName
        m_Dto.Item_ID = Item_ID
        m_Dto.SKU_TX = SKU_TX
        m_Dto.ExtPrice = ExtPrice
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Dept = Dept
        m_Dto.Category = Category
        m_Dto.SubCategory = SubCategory
        m_Dto.Store_ID = Store_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Name_TX = Name_TX
        m_Dto.Color_ID = Color_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.ColorName = ColorName
        m_Dto.Qty = Qty
        m_Dto.Custom = Custom
        m_Dto.Cost_Nr = Cost_Nr
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Exclude_From_Report_YN = Exclude_From_Report_YN
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Expr1 = Expr1
        m_Dto.storename = storename
        m_Dto.Sale_DT = Sale_DT
        m_Dto.Ref_Customer_CD = Ref_Customer_CD
        m_Dto.Sale_ID = Sale_ID
        m_Dto.POS_SALE_NR = POS_SALE_NR

        ' Called only after all values are set on m_Dto, the object this method returns.
        GetChildDtos()
        Return DirectCast(m_Dto, dtoV_CustomerSalesDetailReport)
    End Function

    ''' <summary>
    ''' Creates the copy through the parameterless constructor, so LoadNew runs, and gives it a new
    ''' DtoGUID. The initializer goes through the setters, so Nothing and "" are not told apart when
    ''' strings are copied. ParentList, IsDeleted, the Org and Old snapshots and m_Dto are not
    ''' carried over, so the clone's Original properties stay Nothing until it is accepted.
    ''' </summary>
    Public Function GetClone() As V_CustomerSalesDetailReport
        Return New V_CustomerSalesDetailReport() With _
        {.DtoGUID = Guid.NewGuid, _
         .Cust_ID = Cust_ID, _
         .CustName = CustName, _
         .Item_ID = Item_ID, _
         .SKU_TX = SKU_TX, _
         .ExtPrice = ExtPrice, _
         .Dept_ID = Dept_ID, _
         .Category_ID = Category_ID, _
         .Sub_Category_ID = Sub_Category_ID, _
         .Dept = Dept, _
         .Category = Category, _
         .SubCategory = SubCategory, _
         .Store_ID = Store_ID, _
         .Vendor_Name_TX = Vendor_Name_TX, _
         .Style_TX = Style_TX, _
         .Size_TX = Size_TX, _
         .Name_TX = Name_TX, _
         .Color_ID = Color_ID, _
         .Mfg_ID = Mfg_ID, _
         .ColorName = ColorName, _
         .Qty = Qty, _
         .Custom = Custom, _
         .Cost_Nr = Cost_Nr, _
         .Ref_Item_CD = Ref_Item_CD, _
         .Exclude_From_Report_YN = Exclude_From_Report_YN, _
         .Unit_Name_TX = Unit_Name_TX, _
         .Expr1 = Expr1, _
         .storename = storename, _
         .Sale_DT = Sale_DT, _
         .Ref_Customer_CD = Ref_Customer_CD, _
         .Sale_ID = Sale_ID, _
         .POS_SALE_NR = POS_SALE_NR _
       }
    End Function

End Class 'V_CustomerSalesDetailReport
