' Holds one row of the vendor-grouped sales report as an editable business object that keeps three
' copies of every column: the current values behind the public properties, an edit snapshot taken
' by BeginEdit and restored by CancelEdit, and an original snapshot taken by AcceptChanges and
' shown through the read-only Original properties. Data comes in from a
' dtoV_GroupByVendorSalesReport through LoadDataFromDto, which passes each value through the
' property setters and then, by default, accepts the result as the original. GetDto goes the other
' way: it builds a fresh DTO from the current values and marks it as inserted or changed. GetClone
' copies the current values into a new object with a new GUID. Every column setter calls
' NotifyPropertyChanged only when the value really changes, and cancelling a new row drops it from
' its ParentList.
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

Public Class V_GroupByVendorSalesReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identifies this row's DTO. LoadDataFromDto copies it in from the DTO, GetDto writes it back
    ''' out, and GetClone gives each clone a new GUID instead of sharing this one.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last DTO this row saw. That is either the one passed to LoadDataFromDto or the new
    ''' one built by GetDto, which overwrites it on every call.
    ''' </summary>
    Dim m_Dto As dtoV_GroupByVendorSalesReport

    ''' <summary>
    ''' Current values. The public setters write these and raise notifications. The long constructor
    ''' and CancelEdit write them directly and raise nothing.
    ''' </summary>
    Dim m_Item_ID As Nullable(Of Decimal)
    Dim m_SKU_TX As String
    Dim m_Qty As Nullable(Of Decimal)
    Dim m_ExtPrice As Nullable(Of Decimal)
    Dim m_Dept_ID As Nullable(Of Decimal)
    Dim m_Category_ID As Nullable(Of Decimal)
    Dim m_Sub_Category_ID As Nullable(Of Decimal)
    Dim m_Account_TX As String
    Dim m_Dept As String
    Dim m_Category As String
    Dim m_SubCategory As String
    Dim m_Store_ID As Nullable(Of Decimal)
    Dim m_mfgname As String
    Dim m_Style_TX As String
    Dim m_Size_TX As String
    Dim m_Name_TX As String
    Dim m_Mfg_ID As Nullable(Of Decimal)
    Dim m_Sale_DT As Nullable(Of Date)
    Dim m_vendorname As String
    Dim m_VendorPartNo As String
    Dim m_vendorid As Nullable(Of Decimal)
    Dim m_defaultyn As String
    Dim m_exclude_from_report_yn As String
    Dim m_Item_Count_NR As Nullable(Of Decimal)
    Dim m_Store_Number_TX As String
    Dim m_Modifiers_TX As String

    '''''''''''''''''''Old Record''''''''''''''''''''''
    Dim m_OldItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot. Only BeginEdit writes these, and only when no edit is open. Only CancelEdit
    ''' reads them, to put the current values back.
    ''' </summary>
    Dim m_OldSKU_TX As String
    Dim m_OldQty As Nullable(Of Decimal)
    Dim m_OldExtPrice As Nullable(Of Decimal)
    Dim m_OldDept_ID As Nullable(Of Decimal)
    Dim m_OldCategory_ID As Nullable(Of Decimal)
    Dim m_OldSub_Category_ID As Nullable(Of Decimal)
    Dim m_OldAccount_TX As String
    Dim m_OldDept As String
    Dim m_OldCategory As String
    Dim m_OldSubCategory As String
    Dim m_OldStore_ID As Nullable(Of Decimal)
    Dim m_Oldmfgname As String
    Dim m_OldStyle_TX As String
    Dim m_OldSize_TX As String
    Dim m_OldName_TX As String
    Dim m_OldMfg_ID As Nullable(Of Decimal)
    Dim m_OldSale_DT As Nullable(Of Date)
    Dim m_Oldvendorname As String
    Dim m_OldVendorPartNo As String
    Dim m_Oldvendorid As Nullable(Of Decimal)
    Dim m_Olddefaultyn As String
    Dim m_Oldexclude_from_report_yn As String
    Dim m_OldItem_Count_NR As Nullable(Of Decimal)
    Dim m_OldStore_Number_TX As String
    Dim m_OldModifiers_TX As String

    '''''''''''''Original Record''''''''''''''''''''''
    Dim m_OrgItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Original snapshot. Only AcceptChanges writes these and only the Original properties read
    ''' them, so they hold Nothing until the first AcceptChanges.
    ''' </summary>
    Dim m_OrgSKU_TX As String
    Dim m_OrgQty As Nullable(Of Decimal)
    Dim m_OrgExtPrice As Nullable(Of Decimal)
    Dim m_OrgDept_ID As Nullable(Of Decimal)
    Dim m_OrgCategory_ID As Nullable(Of Decimal)
    Dim m_OrgSub_Category_ID As Nullable(Of Decimal)
    Dim m_OrgAccount_TX As String
    Dim m_OrgDept As String
    Dim m_OrgCategory As String
    Dim m_OrgSubCategory As String
    Dim m_OrgStore_ID As Nullable(Of Decimal)
    Dim m_Orgmfgname As String
    Dim m_OrgStyle_TX As String
    Dim m_OrgSize_TX As String
    Dim m_OrgName_TX As String
    Dim m_OrgMfg_ID As Nullable(Of Decimal)
    Dim m_OrgSale_DT As Nullable(Of Date)
    Dim m_Orgvendorname As String
    Dim m_OrgVendorPartNo As String
    Dim m_Orgvendorid As Nullable(Of Decimal)
    Dim m_Orgdefaultyn As String
    Dim m_Orgexclude_from_report_yn As String
    Dim m_OrgItem_Count_NR As Nullable(Of Decimal)
    Dim m_OrgStore_Number_TX As String
    Dim m_OrgModifiers_TX As String

    ''' <summary>
    ''' Declared Friend so the collection type in the same assembly can set it directly, not only
    ''' through ParentList. CancelEdit uses it to remove a new row; if it is Nothing, that removal
    ''' is skipped.
    ''' </summary>
    Friend m_ParentList As V_GroupByVendorSalesReportCollection
    Public Property ParentList() As V_GroupByVendorSalesReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_GroupByVendorSalesReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org fields, then lets the base class finish, so the
    ''' originals already match the current values when the base runs. Example: Qty 3 edited to 5
    ''' and then accepted gives OriginalQty 5. LoadDataFromDto calls this when Accept is True.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgSKU_TX = m_SKU_TX
        m_OrgQty = m_Qty
        m_OrgExtPrice = m_ExtPrice
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgAccount_TX = m_Account_TX
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSubCategory = m_SubCategory
        m_OrgStore_ID = m_Store_ID
        m_Orgmfgname = m_mfgname
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgName_TX = m_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgSale_DT = m_Sale_DT
        m_Orgvendorname = m_vendorname
        m_OrgVendorPartNo = m_VendorPartNo
        m_Orgvendorid = m_vendorid
        m_Orgdefaultyn = m_defaultyn
        m_Orgexclude_from_report_yn = m_exclude_from_report_yn
        m_OrgItem_Count_NR = m_Item_Count_NR
        m_OrgStore_Number_TX = m_Store_Number_TX
        m_OrgModifiers_TX = m_Modifiers_TX
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Takes the edit snapshot only when no edit is under way, so a second BeginEdit keeps the
    ''' values from the first. Example: Qty 3, BeginEdit, Qty 5, BeginEdit again, then CancelEdit
    ''' restores 3, not 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldSKU_TX = m_SKU_TX
            m_OldQty = m_Qty
            m_OldExtPrice = m_ExtPrice
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldAccount_TX = m_Account_TX
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSubCategory = m_SubCategory
            m_OldStore_ID = m_Store_ID
            m_Oldmfgname = m_mfgname
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldName_TX = m_Name_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldSale_DT = m_Sale_DT
            m_Oldvendorname = m_vendorname
            m_OldVendorPartNo = m_VendorPartNo
            m_Oldvendorid = m_vendorid
            m_Olddefaultyn = m_defaultyn
            m_Oldexclude_from_report_yn = m_exclude_from_report_yn
            m_OldItem_Count_NR = m_Item_Count_NR
            m_OldStore_Number_TX = m_Store_Number_TX
            m_OldModifiers_TX = m_Modifiers_TX
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the edit snapshot only while an edit is open, so CancelEdit without a prior
    ''' BeginEdit leaves the values alone. The restore writes the fields directly, so no property
    ''' change is raised for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_SKU_TX = m_OldSKU_TX
            m_Qty = m_OldQty
            m_ExtPrice = m_OldExtPrice
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Account_TX = m_OldAccount_TX
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_SubCategory = m_OldSubCategory
            m_Store_ID = m_OldStore_ID
            m_mfgname = m_Oldmfgname
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Name_TX = m_OldName_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Sale_DT = m_OldSale_DT
            m_vendorname = m_Oldvendorname
            m_VendorPartNo = m_OldVendorPartNo
            m_vendorid = m_Oldvendorid
            m_defaultyn = m_Olddefaultyn
            m_exclude_from_report_yn = m_Oldexclude_from_report_yn
            m_Item_Count_NR = m_OldItem_Count_NR
            m_Store_Number_TX = m_OldStore_Number_TX
            m_Modifiers_TX = m_OldModifiers_TX
        End If
        ' Runs whether or not an edit was open. A row that the base class marks as new and that
        ' belongs to a list is removed from that list, so cancelling a freshly added row throws it
        ' away.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Clears the flag last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Construction without arguments goes through the inherited LoadNew. The field-by-field
    ''' constructor below does not call it.
    ''' </summary>
    Public Sub New()
        Call LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the given values straight into the fields and skips the setters, so no notification
    ''' is raised and empty strings are kept exactly as passed. DtoGUID is not set here, and the
    ''' Original properties return Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nSKU_TX As String, ByVal nQty As Nullable(Of Decimal), ByVal nExtPrice As Nullable(Of Decimal), ByVal nDept_ID As Nullable(Of Decimal), ByVal nCategory_ID As Nullable(Of Decimal), ByVal nSub_Category_ID As Nullable(Of Decimal), ByVal nAccount_TX As String, ByVal nDept As String, ByVal nCategory As String, ByVal nSubCategory As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nmfgname As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nName_TX As String, ByVal nMfg_ID As Nullable(Of Decimal), ByVal nSale_DT As Nullable(Of Date), ByVal nvendorname As String, ByVal nVendorPartNo As String, ByVal nvendorid As Nullable(Of Decimal), ByVal ndefaultyn As String, ByVal nexclude_from_report_yn As String, ByVal nItem_Count_NR As Nullable(Of Decimal), ByVal nStore_Number_TX As String, ByVal nModifiers_TX As String)
        m_Item_ID = nItem_ID
        m_SKU_TX = nSKU_TX
        m_Qty = nQty
        m_ExtPrice = nExtPrice
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Account_TX = nAccount_TX
        m_Dept = nDept
        m_Category = nCategory
        m_SubCategory = nSubCategory
        m_Store_ID = nStore_ID
        m_mfgname = nmfgname
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Name_TX = nName_TX
        m_Mfg_ID = nMfg_ID
        m_Sale_DT = nSale_DT
        m_vendorname = nvendorname
        m_VendorPartNo = nVendorPartNo
        m_vendorid = nvendorid
        m_defaultyn = ndefaultyn
        m_exclude_from_report_yn = nexclude_from_report_yn
        m_Item_Count_NR = nItem_Count_NR
        m_Store_Number_TX = nStore_Number_TX
        m_Modifiers_TX = nModifiers_TX
    End Sub

    ''''''''''''''''''''''''''''''''''''Current record''''''''''''''
    Public Property DtoGUID As Guid
        Get
            ' Plain store with no change check and no notification, unlike the column properties.
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            ' Both branches return the field itself, so the getter yields Nothing or the stored
            ' value unchanged.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Every Nullable property uses this rule: notify when going from Nothing to a value,
            ' from a value to Nothing, or from one value to a different one, and do nothing
            ' otherwise. Example: stored Nothing, set 7 takes this branch; stored 7, set 7 matches
            ' no branch and raises nothing.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal value As String)
            ' Every text property uses this rule, which treats Nothing and the empty string alike.
            ' Example: stored Nothing, set "" matches no branch, so the field stays Nothing and
            ' nothing is raised. Stored "A12", set "" takes the second branch, stores the empty
            ' string and notifies.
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
    Public Property Qty() As Nullable(Of Decimal)
        Get
            If Not m_Qty.HasValue Then
                Return Nothing
            Else
                Return m_Qty
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same three cases as Item_ID. Stored quantity 2, set Nothing takes the second branch,
            ' clears the value and notifies.
            If value.HasValue And Not m_Qty.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf m_Qty.HasValue And Not value.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf value.HasValue AndAlso m_Qty.HasValue AndAlso Not value.Equals(m_Qty) Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property
    Public Property ExtPrice() As Nullable(Of Decimal)
        Get
            If Not m_ExtPrice.HasValue Then
                Return Nothing
            Else
                Return m_ExtPrice
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Stored 19.99, set 19.990 is equal by decimal value, so no branch runs and the price
            ' keeps its original scale.
            If value.HasValue And Not m_ExtPrice.HasValue Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf m_ExtPrice.HasValue And Not value.HasValue Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not value.Equals(m_ExtPrice) Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dept_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Stored 4, set 5: the first two checks are false, so the change goes through the
            ' third branch.
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Category_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                ' The name is passed as a literal string, so renaming the property means changing
                ' this string to match, or listeners will see the old name.
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sub_Category_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' As with the other IDs, clearing to Nothing counts as a change, so a listener is
            ' notified when a sub-category is removed.
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    Public Property Account_TX() As String
        Get
            Return m_Account_TX
        End Get
        Set(ByVal value As String)
            ' A stored "" and an incoming Nothing are both empty, so whichever empty form is
            ' stored stays in place.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Account_TX) Then
                m_Account_TX = value
                NotifyPropertyChanged("Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Account_TX) And String.IsNullOrEmpty(value) Then
                m_Account_TX = value
                NotifyPropertyChanged("Account_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Account_TX) AndAlso Not value.Equals(m_Account_TX) Then
                m_Account_TX = value
                NotifyPropertyChanged("Account_TX")
            End If
        End Set
    End Property
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            ' Only the text changes here. Dept_ID is a separate property and is not kept in step
            ' with it.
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
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            ' Text and ID are independent: setting Category does not touch Category_ID, and each
            ' raises its own name.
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
    Public Property SubCategory() As String
        Get
            Return m_SubCategory
        End Get
        Set(ByVal value As String)
            ' Stored "Tops", set "Tops" matches no branch, so assigning the same text again raises
            ' nothing.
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
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Store_ID and Store_Number_TX are held separately, and this setter compares only the
            ' number.
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Public Property mfgname() As String
        Get
            Return m_mfgname
        End Get
        Set(ByVal value As String)
            ' The name passed to NotifyPropertyChanged keeps the property's lower-case spelling
            ' exactly, so listeners must match it as written.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_mfgname) Then
                m_mfgname = value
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
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            ' Whitespace is not trimmed. A single space is not empty, so replacing "" with " "
            ' takes the first branch and notifies.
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
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            ' Stored "M", set Nothing takes the second branch, and the field then holds Nothing,
            ' not an empty string.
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
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Uses the same comparison as the other text properties. The only effects are the
            ' field write and the notification.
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
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return m_Mfg_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Mfg_ID and mfgname are not linked, and each tracks its own changes.
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    Public Property Sale_DT() As Nullable(Of Date)
        Get
            If Not m_Sale_DT.HasValue Then
                Return Nothing
            Else
                Return m_Sale_DT
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Dates follow the same three cases. DateTime equality compares ticks only, so two
            ' values for the same instant with a different Kind count as equal and raise nothing.
            If value.HasValue And Not m_Sale_DT.HasValue Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not value.HasValue Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT) Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    Public Property vendorname() As String
        Get
            Return m_vendorname
        End Get
        Set(ByVal value As String)
            ' A vendor name that differs only in case, such as "north" after "North", counts as a
            ' change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_vendorname) Then
                m_vendorname = value
                NotifyPropertyChanged("vendorname")
            ElseIf Not String.IsNullOrEmpty(m_vendorname) And String.IsNullOrEmpty(value) Then
                m_vendorname = value
                NotifyPropertyChanged("vendorname")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_vendorname) AndAlso Not value.Equals(m_vendorname) Then
                m_vendorname = value
                NotifyPropertyChanged("vendorname")
            End If
        End Set
    End Property
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)
            ' Part numbers are compared as text, so "0012" and "12" are different values and the
            ' change notifies.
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
    Public Property vendorid() As Nullable(Of Decimal)
        Get
            If Not m_vendorid.HasValue Then
                Return Nothing
            Else
                Return m_vendorid
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Stored 15, set Nothing clears the vendor id and notifies. Setting Nothing a second
            ' time raises nothing.
            If value.HasValue And Not m_vendorid.HasValue Then
                m_vendorid = value
                NotifyPropertyChanged("vendorid")
            ElseIf m_vendorid.HasValue And Not value.HasValue Then
                m_vendorid = value
                NotifyPropertyChanged("vendorid")
            ElseIf value.HasValue AndAlso m_vendorid.HasValue AndAlso Not value.Equals(m_vendorid) Then
                m_vendorid = value
                NotifyPropertyChanged("vendorid")
            End If
        End Set
    End Property
    Public Property defaultyn() As String
        Get
            Return m_defaultyn
        End Get
        Set(ByVal value As String)
            ' Any non-empty text is accepted; nothing here limits the flag to particular letters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_defaultyn) Then
                m_defaultyn = value
                NotifyPropertyChanged("defaultyn")
            ElseIf Not String.IsNullOrEmpty(m_defaultyn) And String.IsNullOrEmpty(value) Then
                m_defaultyn = value
                NotifyPropertyChanged("defaultyn")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_defaultyn) AndAlso Not value.Equals(m_defaultyn) Then
                m_defaultyn = value
                NotifyPropertyChanged("defaultyn")
            End If
        End Set
    End Property
    Public Property exclude_from_report_yn() As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(ByVal value As String)
            ' This setter only stores the flag; nothing in this class filters rows by it.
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
    Public Property Item_Count_NR() As Nullable(Of Decimal)
        Get
            If Not m_Item_Count_NR.HasValue Then
                Return Nothing
            Else
                Return m_Item_Count_NR
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Zero is a value, not Nothing. Stored Nothing, set 0 takes the first branch and
            ' notifies.
            If value.HasValue And Not m_Item_Count_NR.HasValue Then
                m_Item_Count_NR = value
                NotifyPropertyChanged("Item_Count_NR")
            ElseIf m_Item_Count_NR.HasValue And Not value.HasValue Then
                m_Item_Count_NR = value
                NotifyPropertyChanged("Item_Count_NR")
            ElseIf value.HasValue AndAlso m_Item_Count_NR.HasValue AndAlso Not value.Equals(m_Item_Count_NR) Then
                m_Item_Count_NR = value
                NotifyPropertyChanged("Item_Count_NR")
            End If
        End Set
    End Property
    Public Property Store_Number_TX() As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(ByVal value As String)
            ' Kept as text, so "7" and "07" differ and changing one to the other notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Number_TX) Then
                m_Store_Number_TX = value
                NotifyPropertyChanged("Store_Number_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Number_TX) And String.IsNullOrEmpty(value) Then
                m_Store_Number_TX = value
                NotifyPropertyChanged("Store_Number_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Number_TX) AndAlso Not value.Equals(m_Store_Number_TX) Then
                m_Store_Number_TX = value
                NotifyPropertyChanged("Store_Number_TX")
            End If
        End Set
    End Property
    Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal value As String)
            ' Modifier text is compared as a whole string, so reordering the same modifiers inside
            ' it still counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Modifiers_TX) Then
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            ElseIf Not String.IsNullOrEmpty(m_Modifiers_TX) And String.IsNullOrEmpty(value) Then
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Modifiers_TX) AndAlso Not value.Equals(m_Modifiers_TX) Then
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            End If
        End Set
    End Property

    ''''''''''''''''''''''''''''''Original Record ''''''''''''''''''''
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            ' Returns the value captured by the last AcceptChanges. It does not follow later edits
            ' until AcceptChanges runs again.
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSKU_TX() As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property
    Public ReadOnly Property OriginalQty() As Nullable(Of Decimal)
        Get
            Return m_OrgQty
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
    Public ReadOnly Property OriginalAccount_TX() As String
        Get
            Return m_OrgAccount_TX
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
    Public ReadOnly Property Originalmfgname() As String
        Get
            Return m_Orgmfgname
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
    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    ''' <summary>
    ''' Comparing this with Sale_DT tells whether the sale date was edited since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DT() As Nullable(Of Date)
        Get
            Return m_OrgSale_DT
        End Get
    End Property
    Public ReadOnly Property Originalvendorname() As String
        Get
            Return m_Orgvendorname
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    Public ReadOnly Property Originalvendorid() As Nullable(Of Decimal)
        Get
            Return m_Orgvendorid
        End Get
    End Property
    Public ReadOnly Property Originaldefaultyn() As String
        Get
            Return m_Orgdefaultyn
        End Get
    End Property
    Public ReadOnly Property Originalexclude_from_report_yn() As String
        Get
            Return m_Orgexclude_from_report_yn
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Count_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_Count_NR
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Number_TX() As String
        Get
            Return m_OrgStore_Number_TX
        End Get
    End Property
    Public ReadOnly Property OriginalModifiers_TX() As String
        Get
            Return m_OrgModifiers_TX
        End Get
    End Property

    ''' <summary>
    ''' No key column is exposed; every row returns Nothing for PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoV_GroupByVendorSalesReport)
        ' The short form loads and accepts, so the loaded values become the originals.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' With Accept False, the Original properties keep what the last AcceptChanges stored. A caller
    ''' can then load newer values and still compare them with the earlier ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_GroupByVendorSalesReport, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are taken from the DTO before any column value.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Values go through the property setters, not the fields, so the change checks apply. A
        ' Nothing text value from the DTO leaves a stored empty string in place, and values equal
        ' to the stored ones raise nothing.
        Me.Item_ID = dto.Item_ID
        Me.SKU_TX = dto.SKU_TX
        Me.Qty = dto.Qty
        Me.ExtPrice = dto.ExtPrice
        Me.Dept_ID = dto.Dept_ID
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Account_TX = dto.Account_TX
        Me.Dept = dto.Dept
        Me.Category = dto.Category
        Me.SubCategory = dto.SubCategory
        Me.Store_ID = dto.Store_ID
        Me.mfgname = dto.mfgname
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Name_TX = dto.Name_TX
        Me.Mfg_ID = dto.Mfg_ID
        Me.Sale_DT = dto.Sale_DT
        Me.vendorname = dto.vendorname
        Me.VendorPartNo = dto.VendorPartNo
        Me.vendorid = dto.vendorid
        Me.defaultyn = dto.defaultyn
        Me.exclude_from_report_yn = dto.exclude_from_report_yn
        Me.Item_Count_NR = dto.Item_Count_NR
        Me.Store_Number_TX = dto.Store_Number_TX
        Me.Modifiers_TX = dto.Modifiers_TX
        EndDataLoad()
        ' The accept step runs after EndDataLoad, so the originals are taken from the fully loaded
        ' values.
        If Accept Then AcceptChanges()
        ' Child DTOs are loaded last, after the accept step, whether or not Accept is True.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_GroupByVendorSalesReport
        ' A new DTO is made on every call and also kept in m_Dto, replacing the one from the last
        ' load.
        m_Dto = New dtoV_GroupByVendorSalesReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' At most one status flag is set. An inserted row reports IsInserted even if it has
        ' changed since, and HasChanges is written only for rows that are not inserted. Neither
        ' flag is ever set to False here.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Copies through the getters, which return the stored values unchanged, including Nothing.
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.SKU_TX = Me.SKU_TX
        m_Dto.Qty = Me.Qty
        m_Dto.ExtPrice = Me.ExtPrice
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Account_TX = Me.Account_TX
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.SubCategory = Me.SubCategory
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.mfgname = Me.mfgname
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.vendorname = Me.vendorname
        m_Dto.VendorPartNo = Me.VendorPartNo
        m_Dto.vendorid = Me.vendorid
        m_Dto.defaultyn = Me.defaultyn
        m_Dto.exclude_from_report_yn = Me.exclude_from_report_yn
        m_Dto.Item_Count_NR = Me.Item_Count_NR
        m_Dto.Store_Number_TX = Me.Store_Number_TX
        m_Dto.Modifiers_TX = Me.Modifiers_TX

        ' Called once m_Dto already holds the new, filled DTO.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the current values into a new object made with the constructor that takes no
    ''' arguments.
    ''' </summary>
    Public Function GetClone() As V_GroupByVendorSalesReport
        Dim clone As V_GroupByVendorSalesReport
        clone = New V_GroupByVendorSalesReport
        ' A new GUID keeps the clone's DTO apart from this row's.
        clone.DtoGUID = Guid.NewGuid
        ' Values pass through the clone's setters. The Original and edit snapshots, IsDeleted and
        ' ParentList are not copied, so the clone starts with no parent list and no originals.
        clone.Item_ID = Me.Item_ID
        clone.SKU_TX = Me.SKU_TX
        clone.Qty = Me.Qty
        clone.ExtPrice = Me.ExtPrice
        clone.Dept_ID = Me.Dept_ID
        clone.Category_ID = Me.Category_ID
        clone.Sub_Category_ID = Me.Sub_Category_ID
        clone.Account_TX = Me.Account_TX
        clone.Dept = Me.Dept
        clone.Category = Me.Category
        clone.SubCategory = Me.SubCategory
        clone.Store_ID = Me.Store_ID
        clone.mfgname = Me.mfgname
        clone.Style_TX = Me.Style_TX
        clone.Size_TX = Me.Size_TX
        clone.Name_TX = Me.Name_TX
        clone.Mfg_ID = Me.Mfg_ID
        clone.Sale_DT = Me.Sale_DT
        clone.vendorname = Me.vendorname
        clone.VendorPartNo = Me.VendorPartNo
        clone.vendorid = Me.vendorid
        clone.defaultyn = Me.defaultyn
        clone.exclude_from_report_yn = Me.exclude_from_report_yn
        clone.Item_Count_NR = Me.Item_Count_NR
        clone.Store_Number_TX = Me.Store_Number_TX
        clone.Modifiers_TX = Me.Modifiers_TX
        ' Returned without calling AcceptChanges, so the clone's Original properties stay Nothing.
        Return clone

    End Function

End Class
