Option Strict Off
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports PosCommon

''' <summary>
''' One row of the top six vendor item report. Each field keeps three values: the current one, the
''' snapshot taken by BeginEdit for CancelEdit, and the Original value fixed by AcceptChanges.
''' </summary>
Public Class V_TopSixVendorItemReport
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Sales is a plain auto-property. It raises no change notice and is left out of BeginEdit,
    ''' CancelEdit, AcceptChanges, LoadDataFromDto, GetDto and GetClone. Its value is never undone,
    ''' never kept as an Original value and never carried in the transfer object.
    ''' </summary>
    Public Property Sales As Decimal
    ''' <summary>
    ''' GetClone builds its copies with this constructor. A clone therefore goes through LoadNew
    ''' before any of its setters run, which a row made with the full constructor never does.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Only this constructor calls LoadNew; the full constructor does not.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are set directly, so no change notices are raised. LoadNew and AcceptChanges are not
    ''' called, so the Original properties stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(
 ByVal nItem_ID As System.Nullable(Of Decimal),
 ByVal nSKU_TX As String,
 ByVal nQty As System.Nullable(Of Decimal),
 ByVal nExtPrice As System.Nullable(Of Decimal),
 ByVal nCost As System.Nullable(Of Decimal),
 ByVal nGrossProfit As System.Nullable(Of Decimal),
 ByVal nDept_ID As System.Nullable(Of Decimal),
 ByVal nCategory_ID As System.Nullable(Of Decimal),
 ByVal nSub_Category_ID As System.Nullable(Of Decimal),
 ByVal nDept As String,
 ByVal nCategory As String,
 ByVal nSubCategory As String,
 ByVal nStore_ID As System.Nullable(Of Decimal),
 ByVal nmfgname As String,
 ByVal nStyle_TX As String,
 ByVal nSize_TX As String,
 ByVal nName_TX As String,
 ByVal nMfg_ID As System.Nullable(Of Decimal),
 ByVal nVendorPartNo As String,
 ByVal nVendor_ID As System.Nullable(Of Decimal),
 ByVal nVendor_Name_TX As String,
 ByVal nexclude_from_report_yn As String,
 ByVal nDefault_Vendor_YN As String,
 ByVal nSale_DT As System.Nullable(Of Date))
        ' All 24 values are passed by position, and many share a type. A caller that swaps two
        ' String arguments, such as nDept and nCategory, or two Decimal ones still compiles, and
        ' the values land in the wrong fields. DtoGUID, ParentList and Sales are not parameters,
        ' so they keep their type defaults.
        MyBase.New()

        ' Each field takes its argument unchanged. Nullable Decimal and Date are value types, so
        ' the row holds its own copy, and a later change to the caller's variable does not reach
        ' the row.
        m_Item_ID = nItem_ID
        m_SKU_TX = nSKU_TX
        m_Qty = nQty
        m_ExtPrice = nExtPrice
        m_Cost = nCost
        m_GrossProfit = nGrossProfit
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        ' Strings are stored here without the setters' empty-value rule. An "" passed to this
        ' constructor stays "", but the same "" assigned through Dept on a row whose field is
        ' Nothing would leave Nothing in place.
        m_Dept = nDept
        m_Category = nCategory
        m_SubCategory = nSubCategory
        m_Store_ID = nStore_ID
        m_mfgname = nmfgname
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Name_TX = nName_TX
        m_Mfg_ID = nMfg_ID
        m_VendorPartNo = nVendorPartNo
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_exclude_from_report_yn = nexclude_from_report_yn
        m_Default_Vendor_YN = nDefault_Vendor_YN
        m_Sale_DT = nSale_DT
    End Sub

    ''' <summary>
    ''' CancelEdit removes a new row from this list. When it is Nothing, a cancelled new row is not
    ''' removed from anywhere.
    ''' </summary>
    Friend m_ParentList As V_TopSixVendorItemReportCollection
    ''' <summary>
    ''' Nothing in this class assigns the field except this setter, but the field is Friend, so code
    ''' in the same assembly can also write it directly. CancelEdit is the only method here that
    ''' reads it.
    ''' </summary>
    Public Property ParentList() As V_TopSixVendorItemReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_TopSixVendorItemReportCollection)
            ' Assigning a list here does not add the row to it; the setter only stores the
            ' reference.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The Original properties are set only here. Each one takes the current value before the base
    ''' call, so a later edit can be compared against it.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Each of the 24 fields appears in the same order in the full constructor, AcceptChanges,
        ' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone. A field added to the class
        ' must be added to each of these, or that step skips it. Nullable values are copied by
        ' value and strings are immutable, so a later setter call changes the current field and
        ' leaves the Original one untouched.
        m_OrgItem_ID = m_Item_ID
        m_OrgSKU_TX = m_SKU_TX
        m_OrgQty = m_Qty
        m_OrgExtPrice = m_ExtPrice
        m_OrgCost = m_Cost
        m_OrgGrossProfit = m_GrossProfit
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSubCategory = m_SubCategory
        m_OrgStore_ID = m_Store_ID
        m_Orgmfgname = m_mfgname
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgName_TX = m_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_Orgexclude_from_report_yn = m_exclude_from_report_yn
        m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
        m_OrgSale_DT = m_Sale_DT
        ' Copying first means current and Original values already match for every field by the
        ' time MyBase.AcceptChanges runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' BeginEdit fills the Old fields, CancelEdit reads them, and AcceptChanges fills the separate
    ''' Org fields. The AcceptChanges override does not clear m_Editing.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot. Further calls before CancelEdit
        ' leave it alone, so cancelling returns to the state at the first call.
        If Not m_Editing Then
            ' Worked case: with Qty 5, BeginEdit stores 5. Qty is set to 7. A second BeginEdit
            ' skips this block, so the snapshot stays 5. Qty is then set to 9, and CancelEdit
            ' restores 5, not 7.
            m_OldItem_ID = m_Item_ID
            m_OldSKU_TX = m_SKU_TX
            m_OldQty = m_Qty
            m_OldExtPrice = m_ExtPrice
            m_OldCost = m_Cost
            m_OldGrossProfit = m_GrossProfit
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSubCategory = m_SubCategory
            m_OldStore_ID = m_Store_ID
            m_Oldmfgname = m_mfgname
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldName_TX = m_Name_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldVendorPartNo = m_VendorPartNo
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_Oldexclude_from_report_yn = m_exclude_from_report_yn
            m_OldDefault_Vendor_YN = m_Default_Vendor_YN
            m_OldSale_DT = m_Sale_DT
        End If
        ' Set whether or not a snapshot was just taken, so repeated BeginEdit calls keep the same
        ' edit open.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restoring does not clear the Old fields, so after this call they still hold the values taken
    ''' by BeginEdit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Fields are restored directly rather than through the properties, so cancelling raises no
        ' change notices. Without an open edit nothing is restored.
        If m_Editing Then
            ' Worked case: after BeginEdit with Qty 5 and a set to 7 that raised a Qty notice,
            ' this line puts 5 back silently. Listeners were told of 7 but are not told of the
            ' return to 5.
            m_Item_ID = m_OldItem_ID
            m_SKU_TX = m_OldSKU_TX
            m_Qty = m_OldQty
            m_ExtPrice = m_OldExtPrice
            m_Cost = m_OldCost
            m_GrossProfit = m_OldGrossProfit
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_SubCategory = m_OldSubCategory
            m_Store_ID = m_OldStore_ID
            m_mfgname = m_Oldmfgname
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Name_TX = m_OldName_TX
            m_Mfg_ID = m_OldMfg_ID
            m_VendorPartNo = m_OldVendorPartNo
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_exclude_from_report_yn = m_Oldexclude_from_report_yn
            m_Default_Vendor_YN = m_OldDefault_Vendor_YN
            m_Sale_DT = m_OldSale_DT
        End If
        ' This check sits outside the edit guard. A new row that belongs to a list is removed from
        ' it on any CancelEdit, even when BeginEdit was never called.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' The test uses the non-short-circuit And, so both m_NewObject and the Nothing check
            ' are evaluated; the Nothing check still guards this call. ParentList keeps pointing
            ' at the list after the row leaves it, and m_NewObject is not changed here. A second
            ' CancelEdit on a row still flagged new therefore calls Remove on the same list again.
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so a second CancelEdit does not restore the snapshot again.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' DtoGUID raises no change notice. CancelEdit does not restore it, and AcceptChanges does not
    ''' copy it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Links the row to its transfer object. LoadDataFromDto copies the GUID in from the DTO,
    ''' GetDto copies it out, and GetClone gives the copy a fresh one from Guid.NewGuid.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' The setter only stores the value and calls no NotifyPropertyChanged.
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' An unset Item_ID holds no value rather than zero, so readers must test HasValue before using
    ''' Value.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' Both branches give the same result as returning m_Item_ID directly: an empty
            ' nullable when unset, otherwise a nullable with the same Decimal.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' A notice is raised only on a real change: empty to a value, a value to empty, or one
            ' value to a different one. Assigning the stored value again does nothing.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) = True Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property


    Private m_SKU_TX As String
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal value As String)
            ' Nothing and "" count as the same empty value. Assigning "" over Nothing, or Nothing
            ' over "", keeps the stored value and raises no notice. The comparison is ordinal and
            ' case-sensitive, so replacing "abc" with "ABC" does raise a notice. Every string
            ' property in this class follows this rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SKU_TX) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(m_SKU_TX) And String.IsNullOrEmpty(value) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) AndAlso Not value.Equals(m_SKU_TX) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            End If
        End Set
    End Property


    Private m_Qty As System.Nullable(Of Decimal)
    Public Property Qty() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Qty.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Setting Qty to Nothing when it already has no value matches none of the three
            ' branches, so nothing is stored and no notice is raised.
            If value.HasValue And Not m_Qty.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf m_Qty.HasValue And Not value.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf value.HasValue AndAlso m_Qty.HasValue AndAlso Not value.Equals(m_Qty) = True Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property


    Private m_ExtPrice As System.Nullable(Of Decimal)
    Public Property ExtPrice() As System.Nullable(Of Decimal)
        Get
            If Not m_ExtPrice.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_ExtPrice.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' No range is checked: zero and negative values are stored like any other. With 12.50
            ' stored, assigning 12.5 is treated as equal, while assigning -12.50 raises an
            ' ExtPrice notice.
            If value.HasValue And Not m_ExtPrice.HasValue Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf m_ExtPrice.HasValue And Not value.HasValue Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not value.Equals(m_ExtPrice) = True Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property


    Private m_Cost As System.Nullable(Of Decimal)
    Public Property Cost() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Cost.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Cost, ExtPrice and GrossProfit are separate fields. Setting Cost does not recompute
            ' GrossProfit, and no GrossProfit notice is raised when Cost changes.
            If value.HasValue And Not m_Cost.HasValue Then
                m_Cost = value
                NotifyPropertyChanged("Cost")
            ElseIf m_Cost.HasValue And Not value.HasValue Then
                m_Cost = value
                NotifyPropertyChanged("Cost")
            ElseIf value.HasValue AndAlso m_Cost.HasValue AndAlso Not value.Equals(m_Cost) = True Then
                m_Cost = value
                NotifyPropertyChanged("Cost")
            End If
        End Set
    End Property


    Private m_GrossProfit As System.Nullable(Of Decimal)
    Public Property GrossProfit() As System.Nullable(Of Decimal)
        Get
            If Not m_GrossProfit.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_GrossProfit.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' GrossProfit is stored as given, not derived here from ExtPrice and Cost. A row can
            ' hold any three values, for example ExtPrice 100, Cost 60 and GrossProfit 0.
            If value.HasValue And Not m_GrossProfit.HasValue Then
                m_GrossProfit = value
                NotifyPropertyChanged("GrossProfit")
            ElseIf m_GrossProfit.HasValue And Not value.HasValue Then
                m_GrossProfit = value
                NotifyPropertyChanged("GrossProfit")
            ElseIf value.HasValue AndAlso m_GrossProfit.HasValue AndAlso Not value.Equals(m_GrossProfit) = True Then
                m_GrossProfit = value
                NotifyPropertyChanged("GrossProfit")
            End If
        End Set
    End Property


    Private m_Dept_ID As System.Nullable(Of Decimal)
    Public Property Dept_ID() As System.Nullable(Of Decimal)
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
                ' The name passed to NotifyPropertyChanged is a literal that must match the
                ' property name. Renaming the property without changing this string leaves
                ' listeners keyed to the old name.
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID) = True Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property


    Private m_Category_ID As System.Nullable(Of Decimal)
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Category_ID and Category, like Dept_ID and Dept, are independent fields. Setting one
            ' neither updates nor checks the other.
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID) = True Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property


    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID) = True Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property


    Private m_Dept As String
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            ' Worked case: with Dept "Shoes", assigning "" raises a notice and stores "".
            ' Assigning Nothing afterwards raises none and leaves "", so an empty value keeps the
            ' form it arrived in.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property


    Private m_Category As String
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            ' Whitespace is not treated as empty. IsNullOrEmpty only tests for Nothing and zero
            ' length, so "  " over Nothing is a change and raises a notice.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property


    Private m_SubCategory As String
    Public Property SubCategory() As String
        Get
            Return m_SubCategory
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory) Then
                m_SubCategory = value
                NotifyPropertyChanged("SubCategory")
            ElseIf Not String.IsNullOrEmpty(m_SubCategory) And String.IsNullOrEmpty(value) Then
                m_SubCategory = value
                NotifyPropertyChanged("SubCategory")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SubCategory) AndAlso Not value.Equals(m_SubCategory) Then
                m_SubCategory = value
                NotifyPropertyChanged("SubCategory")
            End If
        End Set
    End Property


    Private m_Store_ID As System.Nullable(Of Decimal)
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Store_ID follows the same three-branch rule as Item_ID. A change from 3 to 4 raises
            ' one Store_ID notice, and setting 4 again raises none.
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) = True Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property


    Private m_mfgname As String
    Public Property mfgname() As String
        Get
            Return m_mfgname
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_mfgname) Then
                m_mfgname = value
                ' The notice carries the lowercase name "mfgname" exactly as the property is
                ' spelled, so listeners that match on names must use that case.
                NotifyPropertyChanged("mfgname")
            ElseIf Not String.IsNullOrEmpty(m_mfgname) And String.IsNullOrEmpty(value) Then
                m_mfgname = value
                NotifyPropertyChanged("mfgname")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_mfgname) AndAlso Not value.Equals(m_mfgname) Then
                m_mfgname = value
                NotifyPropertyChanged("mfgname")
            End If
        End Set
    End Property


    Private m_Style_TX As String
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property


    Private m_Size_TX As String
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property


    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property


    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Mfg_ID and mfgname, like Vendor_ID and Vendor_Name_TX, are not kept in step by this
            ' class; each setter touches only its own field.
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID) = True Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property


    Private m_VendorPartNo As String
    Public Property VendorPartNo() As String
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
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not value.Equals(m_VendorPartNo) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property


    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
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
            ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID) = True Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property


    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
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
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property


    Private m_exclude_from_report_yn As String
    Public Property exclude_from_report_yn() As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(ByVal value As String)
            ' The value is not checked against any set of allowed values; any non-empty string is
            ' stored.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_exclude_from_report_yn) Then
                m_exclude_from_report_yn = value
                NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf Not String.IsNullOrEmpty(m_exclude_from_report_yn) And String.IsNullOrEmpty(value) Then
                m_exclude_from_report_yn = value
                NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_exclude_from_report_yn) AndAlso Not value.Equals(m_exclude_from_report_yn) Then
                m_exclude_from_report_yn = value
                NotifyPropertyChanged("exclude_from_report_yn")
            End If
        End Set
    End Property


    Private m_Default_Vendor_YN As String
    Public Property Default_Vendor_YN() As String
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
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso Not value.Equals(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = value
                NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property


    Private m_Sale_DT As System.Nullable(Of Date)
    Public Property Sale_DT() As System.Nullable(Of Date)
        Get
            If Not m_Sale_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Sale_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Sale_DT.HasValue Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not value.HasValue Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT) = True Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Written by BeginEdit and read only by CancelEdit. Outside an open edit they may still hold
    ''' values from an earlier edit.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldSKU_TX As String
    Private m_OldQty As System.Nullable(Of Decimal)
    Private m_OldExtPrice As System.Nullable(Of Decimal)
    Private m_OldCost As System.Nullable(Of Decimal)
    Private m_OldGrossProfit As System.Nullable(Of Decimal)
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSubCategory As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_Oldmfgname As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldName_TX As String
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_Oldexclude_from_report_yn As String
    Private m_OldDefault_Vendor_YN As String
    Private m_OldSale_DT As System.Nullable(Of Date)

    ''' <summary>
    ''' Until AcceptChanges first runs, each Original property returns Nothing.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' A row from the full constructor can hold an Item_ID while OriginalItem_ID is still Nothing.
    ''' Current and Original then differ for every set field until AcceptChanges is called.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property


    Private m_OrgSKU_TX As String
    ''' <summary>
    ''' OriginalSKU_TX copies the field exactly, so "" and Nothing stay distinct here even though
    ''' the setter treats them as the same.
    ''' </summary>
    Public ReadOnly Property OriginalSKU_TX() As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property


    Private m_OrgQty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Returning the field hands the caller a copy, since Nullable(Of Decimal) is a value type.
    ''' </summary>
    Public ReadOnly Property OriginalQty() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty
        End Get
    End Property


    Private m_OrgExtPrice As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalExtPrice() As System.Nullable(Of Decimal)
        Get
            Return m_OrgExtPrice
        End Get
    End Property


    Private m_OrgCost As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalCost() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost
        End Get
    End Property


    Private m_OrgGrossProfit As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalGrossProfit() As System.Nullable(Of Decimal)
        Get
            Return m_OrgGrossProfit
        End Get
    End Property


    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property


    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property


    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property


    Private m_OrgDept As String
    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property


    Private m_OrgCategory As String
    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property


    Private m_OrgSubCategory As String
    Public ReadOnly Property OriginalSubCategory() As String
        Get
            Return m_OrgSubCategory
        End Get
    End Property


    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property


    Private m_Orgmfgname As String
    Public ReadOnly Property Originalmfgname() As String
        Get
            Return m_Orgmfgname
        End Get
    End Property


    Private m_OrgStyle_TX As String
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property


    Private m_OrgSize_TX As String
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property


    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property


    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property


    Private m_OrgVendorPartNo As String
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property


    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property


    Private m_OrgVendor_Name_TX As String
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property


    Private m_Orgexclude_from_report_yn As String
    Public ReadOnly Property Originalexclude_from_report_yn() As String
        Get
            Return m_Orgexclude_from_report_yn
        End Get
    End Property


    Private m_OrgDefault_Vendor_YN As String
    Public ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return m_OrgDefault_Vendor_YN
        End Get
    End Property


    Private m_OrgSale_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' There is no setter; AcceptChanges is the only place that writes m_OrgSale_DT.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    ''' <summary>
    ''' Holds the DTO last passed to LoadDataFromDto or last built by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_TopSixVendorItemReport


    ''' <summary>
    ''' Always Nothing; no field of this row serves as its key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Accepts by default, so the loaded values become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_TopSixVendorItemReport)
        ' To have the loaded values count as edits against the earlier Original values, callers
        ' must use the two-argument overload with Accept False.
        LoadDataFromDto(dto, True)
    End Sub


    ''' <summary>
    ''' dto must not be Nothing, because it is read right after StartDataLoad. Values go through the
    ''' property setters, so only fields that differ raise notices. An empty string in the DTO over
    ''' a stored Nothing, or the reverse, leaves the stored value as it was.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_TopSixVendorItemReport, ByVal Accept As Boolean)
        ' Every property assignment below, including those that raise notices, falls between
        ' StartDataLoad and EndDataLoad.
        MyBase.StartDataLoad()
        ' The object passed in is kept, not a copy, so later changes to that DTO are visible
        ' through m_Dto until GetDto replaces it.
        m_Dto = dto
        ' DtoGUID is overwritten from the DTO on every load, so after loading, the row and this
        ' DTO share the same GUID.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is assigned straight from the DTO before any field is set.
        Me.IsDeleted = dto.IsDeleted
        ' Loading into a row that already holds values changes only the fields that differ. A
        ' field that is empty in the DTO clears the row's value, because an empty nullable over a
        ' set one counts as a change.
        Me.Item_ID = dto.Item_ID
        Me.SKU_TX = dto.SKU_TX
        Me.Qty = dto.Qty
        Me.ExtPrice = dto.ExtPrice
        Me.Cost = dto.Cost
        Me.GrossProfit = dto.GrossProfit
        Me.Dept_ID = dto.Dept_ID
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        ' String fields pass through the empty-value rule. With Dept Nothing in the row and "" in
        ' the DTO, Dept stays Nothing, and GetDto later sends Nothing.
        Me.Dept = dto.Dept
        Me.Category = dto.Category
        Me.SubCategory = dto.SubCategory
        Me.Store_ID = dto.Store_ID
        Me.mfgname = dto.mfgname
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Name_TX = dto.Name_TX
        Me.Mfg_ID = dto.Mfg_ID
        Me.VendorPartNo = dto.VendorPartNo
        Me.Vendor_ID = dto.Vendor_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.exclude_from_report_yn = dto.exclude_from_report_yn
        Me.Default_Vendor_YN = dto.Default_Vendor_YN
        ' Sale_DT is assigned last, so any notice it raises is the last one before EndDataLoad.
        Me.Sale_DT = dto.Sale_DT
        MyBase.EndDataLoad()
        ' AcceptChanges runs after EndDataLoad and after every field is set, so the Original
        ' values match the whole loaded row. With Accept False the Original values keep what they
        ' held before, and the loaded values compare as edits against them.
        If Accept Then AcceptChanges()
        ' Child DTOs are loaded last, after the row's own fields and after any accept.
        LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Values are read through the getters, so the DTO carries the current values, not the Original
    ''' or snapshot ones.
    ''' </summary>
    Public Function GetDto() As dtoV_TopSixVendorItemReport
        ' A new DTO is built on every call and replaces m_Dto. Two calls never return the same
        ' object.
        m_Dto = New dtoV_TopSixVendorItemReport()
        ' The GUID goes out unchanged. A DTO sent back and loaded with LoadDataFromDto therefore
        ' puts the same GUID on the row.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied whatever the insert and change state, so a deleted row can also
        ' carry IsInserted or HasChanges.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. An inserted row that also has changes sends only
        ' IsInserted, and HasChanges is not set.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' This branch is reached only when IsInserted is False. A row that is neither inserted
            ' nor changed leaves both flags at the DTO's defaults.
            m_Dto.HasChanges = True
        End If
        ' Strings go out as stored. A row holding "" sends "" and one holding Nothing sends
        ' Nothing, even though the setters treat the two as equal.
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.SKU_TX = Me.SKU_TX
        m_Dto.Qty = Me.Qty
        m_Dto.ExtPrice = Me.ExtPrice
        m_Dto.Cost = Me.Cost
        m_Dto.GrossProfit = Me.GrossProfit
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.SubCategory = Me.SubCategory
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.mfgname = Me.mfgname
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.VendorPartNo = Me.VendorPartNo
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.exclude_from_report_yn = Me.exclude_from_report_yn
        m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN
        m_Dto.Sale_DT = Me.Sale_DT
        ' GetChildDtos runs only after m_Dto holds the new object and every field has been copied
        ' into it.
        GetChildDtos()
        ' The object returned is the one now held in m_Dto, so changes a caller makes to it are
        ' seen through m_Dto as well.
        Return m_Dto
    End Function


    ''' <summary>
    ''' Each value that differs from what the new row holds after LoadNew raises a notice on the
    ''' clone. If the clone's SKU_TX is Nothing after construction, a source "" assigned to it
    ''' counts as no change, and the clone keeps Nothing.
    ''' </summary>
    Public Function GetClone() As V_TopSixVendorItemReport
        ' The clone gets a new DtoGUID, so it is not matched to this row's transfer object.
        ' IsDeleted, ParentList, Sales, the Original values and any open edit are not copied.
        ' Values are assigned through the setters of a newly constructed row, which has already
        ' run LoadNew.
        Return New V_TopSixVendorItemReport() With
        {
            .DtoGUID = Guid.NewGuid(),
            .Item_ID = Item_ID,
            .SKU_TX = SKU_TX,
            .Qty = Qty,
            .ExtPrice = ExtPrice,
            .Cost = Cost,
            .GrossProfit = GrossProfit,
            .Dept_ID = Dept_ID,
            .Category_ID = Category_ID,
            .Sub_Category_ID = Sub_Category_ID,
            .Dept = Dept,
            .Category = Category,
            .SubCategory = SubCategory,
            .Store_ID = Store_ID,
            .mfgname = mfgname,
            .Style_TX = Style_TX,
            .Size_TX = Size_TX,
            .Name_TX = Name_TX,
            .Mfg_ID = Mfg_ID,
            .VendorPartNo = VendorPartNo,
            .Vendor_ID = Vendor_ID,
            .Vendor_Name_TX = Vendor_Name_TX,
            .exclude_from_report_yn = exclude_from_report_yn,
            .Default_Vendor_YN = Default_Vendor_YN,
            .Sale_DT = Sale_DT
        }
    End Function


End Class
