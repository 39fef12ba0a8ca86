' Holds one row of a prior-year comparison report as an editable business object built on
' BaseBizDataObject. Data comes in through LoadDataFromDto or the field-by-field constructor, goes
' out through GetDto, and GetClone makes a detached copy under a new DtoGUID. Each report field is
' kept three times: the live value behind its public property, an m_Old copy that BeginEdit takes
' and CancelEdit restores, and an m_Org copy that AcceptChanges records and the Original
' properties expose. Property setters store a value and raise a change notification only when it
' really differs, so loads and clones notify only for the fields that move.
Imports GalriVik
Imports PosCommon

Public Class V_WithPriorYearComparisonReport
    Inherits BaseBizDataObject
#Region "Properties"
#Region "Data Properties"

    ''' <summary>
    ''' Plain auto-properties kept apart from the live, edit and original field sets. BeginEdit and
    ''' CancelEdit do not snapshot them, AcceptChanges, LoadDataFromDto, GetDto and GetClone do not
    ''' copy them, and setting them raises no change notification. A caller that needs them on a
    ''' clone or DTO must copy them itself.
    ''' </summary>
    Public Property PastExtPrice As [Decimal]
    Public Property PastQty As Decimal

    ''' <summary>
    ''' Backs DtoGUID. LoadDataFromDto copies it from the DTO, GetDto writes it back, and GetClone
    ''' gives the copy a new one so the two objects stay distinct.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the DTO last passed to LoadDataFromDto, or the one built by the latest GetDto. Each
    ''' GetDto call replaces it with a new instance.
    ''' </summary>
    Private m_Dto As dtoV_WithPriorYearComparisonReport
    ''' <summary>
    ''' Live values behind the public properties. The setters change them only when the value
    ''' differs. The field-by-field constructor and CancelEdit write them directly, so those paths
    ''' raise no change notifications.
    ''' </summary>
    Dim m_Item_ID As Nullable(Of [Decimal])
    Dim m_SKU_TX As String
    Dim m_ExtPrice As Nullable(Of [Decimal])
    Dim m_Dept_ID As Nullable(Of [Decimal])
    Dim m_Category_ID As Nullable(Of [Decimal])
    Dim m_Sub_Category_ID As Nullable(Of [Decimal])
    Dim m_Account_Tx As String
    Dim m_Dept As String
    Dim m_Category As String
    Dim m_SubCategory As String
    Dim m_Style_TX As String
    Dim m_Name_TX As String
    Dim m_Store_ID As Nullable(Of [Decimal])
    Dim m_Mfg_ID As Nullable(Of [Decimal])
    Dim m_Qty As Nullable(Of [Decimal])
    Dim m_Sale_DT As Nullable(Of Date)
    Dim m_Exclude_From_Report_YN As String
    Dim m_Item_Count_NR As Nullable(Of [Decimal])
    Dim m_Modifiers_TX As String

    ''' <summary>
    ''' Edit snapshot taken by the first BeginEdit of an edit and copied back by CancelEdit. These
    ''' are separate from the m_Org fields, so accepting changes does not alter what a cancel
    ''' restores.
    ''' </summary>
    Dim m_OldItem_ID As Nullable(Of [Decimal])
    Dim m_OldSKU_TX As String
    Dim m_OldExtPrice As Nullable(Of [Decimal])
    Dim m_OldDept_ID As Nullable(Of [Decimal])
    Dim m_OldCategory_ID As Nullable(Of [Decimal])
    Dim m_OldSub_Category_ID As Nullable(Of [Decimal])
    Dim m_OldAccount_Tx As String
    Dim m_OldDept As String
    Dim m_OldCategory As String
    Dim m_OldSubCategory As String
    Dim m_OldStyle_TX As String
    Dim m_OldName_TX As String
    Dim m_OldStore_ID As Nullable(Of [Decimal])
    Dim m_OldMfg_ID As Nullable(Of [Decimal])
    Dim m_OldQty As Nullable(Of [Decimal])
    Dim m_OldSale_DT As Nullable(Of Date)
    Dim m_OldExclude_From_Report_YN As String
    Dim m_OldItem_Count_NR As Nullable(Of [Decimal])
    Dim m_OldModifiers_TX As String

#End Region

#Region "Constructor(s)"
    ''' <summary>
    ''' Runs the base LoadNew setup. GetClone builds its copy through this constructor before
    ''' copying any values.
    ''' </summary>
    Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every field directly, bypassing the property setters. It raises no notifications,
    ''' does not call LoadNew, and leaves the Original properties at Nothing until AcceptChanges
    ''' runs.
    ''' </summary>
    Sub New(
        nItem_ID As Nullable(Of [Decimal]), nSKU_TX As String, nExtPrice As Nullable(Of [Decimal]), nDept_ID As Nullable(Of [Decimal]), nCategory_ID As Nullable(Of [Decimal]), nSub_Category_ID As Nullable(Of [Decimal]), nAccount_Tx As String, nDept As String, nCategory As String, nSubCategory As String, nStyle_TX As String, nName_TX As String, nStore_ID As Nullable(Of [Decimal]), nMfg_ID As Nullable(Of [Decimal]), nQty As Nullable(Of [Decimal]), nSale_DT As Nullable(Of Date), nExclude_From_Report_YN As String, nItem_Count_NR As Nullable(Of [Decimal]), nModifiers_TX As String)
        m_Item_ID = nItem_ID
        m_SKU_TX = nSKU_TX
        m_ExtPrice = nExtPrice
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Account_Tx = nAccount_Tx
        m_Dept = nDept
        m_Category = nCategory
        m_SubCategory = nSubCategory
        m_Style_TX = nStyle_TX
        m_Name_TX = nName_TX
        m_Store_ID = nStore_ID
        m_Mfg_ID = nMfg_ID
        m_Qty = nQty
        m_Sale_DT = nSale_DT
        m_Exclude_From_Report_YN = nExclude_From_Report_YN
        m_Item_Count_NR = nItem_Count_NR
        m_Modifiers_TX = nModifiers_TX
    End Sub
#End Region

#Region "Parent List properties"

    ''' <summary>
    ''' Declared Friend so the owning collection can set it without the property. CancelEdit uses it
    ''' to remove a new object from its list.
    ''' </summary>
    Friend m_ParentList As V_WithPriorYearComparisonReportCollection

    Public Property ParentList As V_WithPriorYearComparisonReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_WithPriorYearComparisonReportCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region "Data Methods"

    ''' <summary>
    ''' Records the current live values as the baseline that the Original properties return, then
    ''' lets the base class finish the accept. It does not touch the m_Old snapshot, so if an edit
    ''' is still open, CancelEdit still returns to the values held at BeginEdit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgSKU_TX = m_SKU_TX
        m_OrgExtPrice = m_ExtPrice
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgAccount_Tx = m_Account_Tx
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSubCategory = m_SubCategory
        m_OrgStyle_TX = m_Style_TX
        m_OrgName_TX = m_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgQty = m_Qty
        m_OrgSale_DT = m_Sale_DT
        m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN
        m_OrgItem_Count_NR = m_Item_Count_NR
        m_OrgModifiers_TX = m_Modifiers_TX

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard means only the first BeginEdit of an edit takes a snapshot. For example, with Qty
    ''' 3: BeginEdit, set Qty to 5, BeginEdit again, set Qty to 7, then CancelEdit. Qty goes back to
    ''' 3, not 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldSKU_TX = m_SKU_TX
            m_OldExtPrice = m_ExtPrice
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldAccount_Tx = m_Account_Tx
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSubCategory = m_SubCategory
            m_OldStyle_TX = m_Style_TX
            m_OldName_TX = m_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldQty = m_Qty
            m_OldSale_DT = m_Sale_DT
            m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
            m_OldItem_Count_NR = m_Item_Count_NR
            m_OldModifiers_TX = m_Modifiers_TX
        End If

        ' Set whether or not a snapshot was just taken, so later BeginEdit calls skip the copy
        ' until CancelEdit clears the flag.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the snapshot by writing the fields directly, not through the setters, so bound
    ''' listeners get no change notification for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_SKU_TX = m_OldSKU_TX
            m_ExtPrice = m_OldExtPrice
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Account_Tx = m_OldAccount_Tx
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_SubCategory = m_OldSubCategory
            m_Style_TX = m_OldStyle_TX
            m_Name_TX = m_OldName_TX
            m_Store_ID = m_OldStore_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Qty = m_OldQty
            m_Sale_DT = m_OldSale_DT
            m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN
            m_Item_Count_NR = m_OldItem_Count_NR
            m_Modifiers_TX = m_OldModifiers_TX
        End If

        ' Removal depends only on the new-object flag and a parent list being set, not on
        ' m_Editing. A new object that belongs to a list leaves it on any CancelEdit, even one
        ' with no BeginEdit before it.
        If m_NewObject And (m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared in every case, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the same result as the field itself: Nothing when empty, otherwise the
    ''' value wrapped again. The setter has three branches, one for each real change: empty to
    ''' value, value to empty, and one value to a different one. Setting the current value, or
    ''' Nothing over Nothing, stores nothing and stays silent.
    ''' </summary>
    Public Property Item_ID As Nullable(Of [Decimal])
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            ' This branch and the next use non-short-circuit And, which is harmless here because
            ' HasValue has no side effects.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String setters treat Nothing and the empty string as the same empty state. Assigning "" over
    ''' Nothing stores nothing and stays silent. Assigning "" over "A1" stores "" and notifies.
    ''' </summary>
    Public Property SKU_TX As String
        Get
            Return m_SKU_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SKU_TX) Then
                m_SKU_TX = value
                MyBase.NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(m_SKU_TX) And String.IsNullOrEmpty(value) Then
                m_SKU_TX = value
                MyBase.NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) AndAlso Not value.Equals(m_SKU_TX) Then
                m_SKU_TX = value
                MyBase.NotifyPropertyChanged("SKU_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same three-branch pattern as Item_ID. Only a move between empty and a value, or
    ''' between two numerically different amounts, is stored and notified.
    ''' </summary>
    Public Property ExtPrice As Nullable(Of [Decimal])
        Get
            If Not m_ExtPrice.HasValue Then
                Return Nothing
            Else
                Return m_ExtPrice.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_ExtPrice.HasValue Then
                m_ExtPrice = value
                MyBase.NotifyPropertyChanged("ExtPrice")
            ElseIf m_ExtPrice.HasValue And Not value.HasValue Then
                m_ExtPrice = value
                MyBase.NotifyPropertyChanged("ExtPrice")
            ElseIf value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not value.Equals(m_ExtPrice) Then
                m_ExtPrice = value
                MyBase.NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property
    Public Property Dept_ID As Nullable(Of [Decimal])
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    Public Property Category_ID As Nullable(Of [Decimal])
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID) Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    Public Property Sub_Category_ID As Nullable(Of [Decimal])
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-equivalence rule as SKU_TX: Nothing and "" are not told apart, and other strings
    ''' are compared case-sensitively.
    ''' </summary>
    Public Property Account_Tx As String
        Get
            Return m_Account_Tx
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Account_Tx) Then
                m_Account_Tx = value
                MyBase.NotifyPropertyChanged("Account_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Account_Tx) And String.IsNullOrEmpty(value) Then
                m_Account_Tx = value
                MyBase.NotifyPropertyChanged("Account_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Account_Tx) AndAlso Not value.Equals(m_Account_Tx) Then
                m_Account_Tx = value
                MyBase.NotifyPropertyChanged("Account_Tx")
            End If
        End Set
    End Property
    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            End If
        End Set
    End Property
    Public Property SubCategory As String
        Get
            Return m_SubCategory
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory) Then
                m_SubCategory = value
                MyBase.NotifyPropertyChanged("SubCategory")
            ElseIf Not String.IsNullOrEmpty(m_SubCategory) And String.IsNullOrEmpty(value) Then
                m_SubCategory = value
                MyBase.NotifyPropertyChanged("SubCategory")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SubCategory) AndAlso Not value.Equals(m_SubCategory) Then
                m_SubCategory = value
                MyBase.NotifyPropertyChanged("SubCategory")
            End If
        End Set
    End Property
    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                MyBase.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                MyBase.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then
                m_Style_TX = value
                MyBase.NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal with the same change test as Item_ID. Assigning the current number again
    ''' with a different scale does not count as a change.
    ''' </summary>
    Public Property Store_ID As Nullable(Of [Decimal])
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Public Property Mfg_ID As Nullable(Of [Decimal])
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    Public Property Qty As Nullable(Of [Decimal])
        Get
            If Not m_Qty.HasValue Then
                Return Nothing
            Else
                Return m_Qty.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_Qty.HasValue Then
                m_Qty = value
                MyBase.NotifyPropertyChanged("Qty")
            ElseIf m_Qty.HasValue And Not value.HasValue Then
                m_Qty = value
                MyBase.NotifyPropertyChanged("Qty")
            ElseIf value.HasValue AndAlso m_Qty.HasValue AndAlso Not value.Equals(m_Qty) Then
                m_Qty = value
                MyBase.NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime equality compares ticks only and ignores DateTimeKind. A local and a UTC value with
    ''' the same ticks count as equal here, and the stored one keeps its Kind.
    ''' </summary>
    Public Property Sale_DT As Nullable(Of Date)
        Get
            If Not m_Sale_DT.HasValue Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue And Not m_Sale_DT.HasValue Then
                m_Sale_DT = value
                MyBase.NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not value.HasValue Then
                m_Sale_DT = value
                MyBase.NotifyPropertyChanged("Sale_DT")
            ElseIf value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT) Then
                m_Sale_DT = value
                MyBase.NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule as the other text properties. The setter checks no particular content, so
    ''' any string is stored when it differs.
    ''' </summary>
    Public Property Exclude_From_Report_YN As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = value
                MyBase.NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) And String.IsNullOrEmpty(value) Then
                m_Exclude_From_Report_YN = value
                MyBase.NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) AndAlso Not value.Equals(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = value
                MyBase.NotifyPropertyChanged("Exclude_From_Report_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable decimal change test as the other numeric properties.
    ''' </summary>
    Public Property Item_Count_NR As Nullable(Of [Decimal])
        Get
            If Not m_Item_Count_NR.HasValue Then
                Return Nothing
            Else
                Return m_Item_Count_NR.Value
            End If
        End Get
        Set(value As Nullable(Of [Decimal]))
            If value.HasValue And Not m_Item_Count_NR.HasValue Then
                m_Item_Count_NR = value
                MyBase.NotifyPropertyChanged("Item_Count_NR")
            ElseIf m_Item_Count_NR.HasValue And Not value.HasValue Then
                m_Item_Count_NR = value
                MyBase.NotifyPropertyChanged("Item_Count_NR")
            ElseIf value.HasValue AndAlso m_Item_Count_NR.HasValue AndAlso Not value.Equals(m_Item_Count_NR) Then
                m_Item_Count_NR = value
                MyBase.NotifyPropertyChanged("Item_Count_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last live property. Like every setter in this class, it notifies under exactly the
    ''' property's own name, which bindings depend on.
    ''' </summary>
    Public Property Modifiers_TX As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Modifiers_TX) Then
                m_Modifiers_TX = value
                MyBase.NotifyPropertyChanged("Modifiers_TX")
            ElseIf Not String.IsNullOrEmpty(m_Modifiers_TX) And String.IsNullOrEmpty(value) Then
                m_Modifiers_TX = value
                MyBase.NotifyPropertyChanged("Modifiers_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Modifiers_TX) AndAlso Not value.Equals(m_Modifiers_TX) Then
                m_Modifiers_TX = value
                MyBase.NotifyPropertyChanged("Modifiers_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The m_Org fields are written only by AcceptChanges. Until the first accept they stay at
    ''' their defaults, so the Original properties return Nothing.
    ''' </summary>
    Dim m_OrgItem_ID As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalItem_ID As Nullable(Of [Decimal])
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Dim m_OrgSKU_TX As String
    Public ReadOnly Property OriginalSKU_TX As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property
    Dim m_OrgExtPrice As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalExtPrice As Nullable(Of [Decimal])
        Get
            Return m_OrgExtPrice
        End Get
    End Property
    Dim m_OrgDept_ID As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalDept_ID As Nullable(Of [Decimal])
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Dim m_OrgCategory_ID As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalCategory_ID As Nullable(Of [Decimal])
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Dim m_OrgSub_Category_ID As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalSub_Category_ID As Nullable(Of [Decimal])
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Dim m_OrgAccount_Tx As String
    Public ReadOnly Property OriginalAccount_Tx As String
        Get
            Return m_OrgAccount_Tx
        End Get
    End Property
    Dim m_OrgDept As String
    Public ReadOnly Property OriginalDept As String
        Get
            Return m_OrgDept
        End Get
    End Property
    Dim m_OrgCategory As String
    Public ReadOnly Property OriginalCategory As String
        Get
            Return m_OrgCategory
        End Get
    End Property
    Dim m_OrgSubCategory As String
    Public ReadOnly Property OriginalSubCategory As String
        Get
            Return m_OrgSubCategory
        End Get
    End Property
    Dim m_OrgStyle_TX As String
    Public ReadOnly Property OriginalStyle_TX As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Dim m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Dim m_OrgStore_ID As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalStore_ID As Nullable(Of [Decimal])
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Dim m_OrgMfg_ID As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalMfg_ID As Nullable(Of [Decimal])
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Dim m_OrgQty As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalQty As Nullable(Of [Decimal])
        Get
            Return m_OrgQty
        End Get
    End Property
    Dim m_OrgSale_DT As Nullable(Of Date)
    Public ReadOnly Property OriginalSale_DT As Nullable(Of Date)
        Get
            Return m_OrgSale_DT
        End Get
    End Property
    Dim m_OrgExclude_From_Report_YN As String
    Public ReadOnly Property OriginalExclude_From_Report_YN As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property
    Dim m_OrgItem_Count_NR As Nullable(Of [Decimal])
    Public ReadOnly Property OriginalItem_Count_NR As Nullable(Of [Decimal])
        Get
            Return m_OrgItem_Count_NR
        End Get
    End Property
    Dim m_OrgModifiers_TX As String
    Public ReadOnly Property OriginalModifiers_TX As String
        Get
            Return m_OrgModifiers_TX
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing for every instance, so no primary key identifies an object of this type.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property


#End Region

#Region "DTO Management"
    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_WithPriorYearComparisonReport)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' The dto must not be Nothing, because its first member access would throw. Values go through
    ''' the property setters, so only real changes are stored and notified. For example, a DTO with
    ''' SKU_TX "" loaded over a SKU_TX of Nothing leaves Nothing, while a DTO with Qty Nothing
    ''' clears an existing Qty.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_WithPriorYearComparisonReport, ByVal Accept As Boolean)
        MyBase.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' DtoGUID and IsDeleted are copied before the report fields, inside the StartDataLoad and
        ' EndDataLoad bracket like everything else.
        Me.IsDeleted = dto.IsDeleted
        Me.Item_ID = dto.Item_ID
        Me.SKU_TX = dto.SKU_TX
        Me.ExtPrice = dto.ExtPrice
        Me.Dept_ID = dto.Dept_ID
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Account_Tx = dto.Account_Tx
        Me.Dept = dto.Dept
        Me.Category = dto.Category
        Me.SubCategory = dto.SubCategory
        Me.Style_TX = dto.Style_TX
        Me.Name_TX = dto.Name_TX
        Me.Store_ID = dto.Store_ID
        Me.Mfg_ID = dto.Mfg_ID
        Me.Qty = dto.Qty
        Me.Sale_DT = dto.Sale_DT
        Me.Exclude_From_Report_YN = dto.Exclude_From_Report_YN
        Me.Item_Count_NR = dto.Item_Count_NR
        Me.Modifiers_TX = dto.Modifiers_TX
        MyBase.EndDataLoad()
        ' When Accept is False, the Original properties keep their earlier values, so the loaded
        ' data differs from the recorded baseline until AcceptChanges is called.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTO loading runs after the optional accept, whatever Accept is.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and stores it in m_Dto. It copies identity, the deleted flag,
    ''' one state flag and all live field values, but no Original values.
    ''' </summary>
    Public Function GetDto() As dtoV_WithPriorYearComparisonReport
        m_Dto = New dtoV_WithPriorYearComparisonReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one state flag is set, and inserted wins. An object that is both inserted and
        ' changed produces IsInserted True with HasChanges left at the DTO's default. An
        ' unchanged, non-inserted object sets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.SKU_TX = Me.SKU_TX
        m_Dto.ExtPrice = Me.ExtPrice
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Account_Tx = Me.Account_Tx
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.SubCategory = Me.SubCategory
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Qty = Me.Qty
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Exclude_From_Report_YN = Me.Exclude_From_Report_YN
        m_Dto.Item_Count_NR = Me.Item_Count_NR
        m_Dto.Modifiers_TX = Me.Modifiers_TX
        ' Runs after the row's own fields are filled, so child DTO handling sees a complete m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Produces a separate object through the parameterless constructor and copies only the live
    ''' report values through the setters. IsDeleted, ParentList, the edit snapshot, the Original
    ''' values and PastExtPrice/PastQty are not carried over.
    ''' </summary>
    Public Function GetClone() As V_WithPriorYearComparisonReport
        Dim clone As New V_WithPriorYearComparisonReport
        ' A new Guid is given instead of the source's DtoGUID, so a DTO built from the clone never
        ' carries the source row's identity.
        clone.DtoGUID = System.Guid.NewGuid
        clone.Item_ID = Me.Item_ID
        clone.SKU_TX = Me.SKU_TX
        clone.ExtPrice = Me.ExtPrice
        clone.Dept_ID = Me.Dept_ID
        clone.Category_ID = Me.Category_ID
        clone.Sub_Category_ID = Me.Sub_Category_ID
        clone.Account_Tx = Me.Account_Tx
        clone.Dept = Me.Dept
        clone.Category = Me.Category
        clone.SubCategory = Me.SubCategory
        clone.Style_TX = Me.Style_TX
        clone.Name_TX = Me.Name_TX
        clone.Store_ID = Me.Store_ID
        clone.Mfg_ID = Me.Mfg_ID
        clone.Qty = Me.Qty
        clone.Sale_DT = Me.Sale_DT
        clone.Exclude_From_Report_YN = Me.Exclude_From_Report_YN
        clone.Item_Count_NR = Me.Item_Count_NR
        clone.Modifiers_TX = Me.Modifiers_TX

        ' The clone is returned without AcceptChanges, so its Original properties stay at their
        ' defaults until the caller accepts.
        Return clone
    End Function

#End Region

#End Region

End Class
