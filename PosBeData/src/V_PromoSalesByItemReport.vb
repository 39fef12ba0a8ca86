' Each instance holds one row of a promo sales-by-item report (department, category, colour, item,
' style, size, vendor, quantity, extended price, store, SKU and sale date). Every value is kept in
' three copies: the current value, an "Old" snapshot that BeginEdit takes and CancelEdit restores,
' and an "Org" baseline that AcceptChanges fixes and the Original* properties expose. Rows arrive
' through LoadDataFromDto, which routes each dto value through the property setters between
' StartDataLoad and EndDataLoad and then by default accepts them as the baseline. GetDto goes the
' other way, building a fresh dto with change flags, and GetClone copies the values into a new
' object under a new GUID. Each setter calls NotifyPropertyChanged only when the stored value
' really changes.
Imports PosCommon
Imports GalriVik
Public Class V_PromoSalesByItemReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity carried to and from the dto. GetClone gives the copy a new GUID rather than sharing
    ''' this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The dto last passed to LoadDataFromDto or last built by GetDto. GetDto replaces it on every
    ''' call.
    ''' </summary>
    Private m_Dto As dtoV_PromoSalesByItemReport

    ''' <summary>
    ''' Current values, read and written through the public properties.
    ''' </summary>
    Private m_Dept As String
    Private m_Category As String
    Private m_ColorName As String
    Private m_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Vendor_Name_TX As String
    Private m_Qty As Nullable(Of Decimal)
    Private m_ExtPrice As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_SKU_TX As String
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit. It is
    ''' meaningful only while m_Editing is set.
    ''' </summary>
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldColorName As String
    Private m_OldName_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldVendor_Name_TX As String
    Private m_OldQty As Nullable(Of Decimal)
    Private m_OldExtPrice As Nullable(Of Decimal)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldSKU_TX As String
    Private m_OldSale_Dtl_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Baseline values as of the last AcceptChanges, read through the Original* properties. The
    ''' full constructor does not fill them.
    ''' </summary>
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgColorName As String
    Private m_OrgName_TX As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgQty As Nullable(Of Decimal)
    Private m_OrgExtPrice As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgSKU_TX As String
    Private m_OrgSale_Dtl_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Owning collection. It is Friend so that the collection can set it directly. CancelEdit uses
    ''' it to drop a new row that was cancelled.
    ''' </summary>
    Friend m_ParentList As V_PromoSalesByItemReportCollection

    ''' <summary>
    ''' The blank object is prepared by the base class through LoadNew.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no NotifyPropertyChanged fires, LoadNew is not called, and
    ''' the Org and Old copies are not filled until AcceptChanges or BeginEdit run.
    ''' </summary>
    Public Sub New(nDept As String, _
    nCategory As String, _
    nColorName As String, _
    nName_TX As String, _
    nItem_ID As Nullable(Of Decimal), _
    nStyle_TX As String, _
    nSize_TX As String, _
    nVendor_Name_TX As String, _
    nQty As Nullable(Of Decimal), _
    nExtPrice As Nullable(Of Decimal), _
    nStore_ID As Nullable(Of Decimal), _
    nSKU_TX As String, _
    nSale_Dtl_DT As Nullable(Of DateTime))
        m_Dept = nDept
        m_Category = nCategory
        m_ColorName = nColorName
        m_Name_TX = nName_TX
        m_Item_ID = nItem_ID
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Qty = nQty
        m_ExtPrice = nExtPrice
        m_Store_ID = nStore_ID
        m_SKU_TX = nSKU_TX
        m_Sale_Dtl_DT = nSale_Dtl_DT
    End Sub

    Public Property ParentList() As V_PromoSalesByItemReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_PromoSalesByItemReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline, so afterwards each Original* property returns the
    ''' same value as its current property. The base class is called only after the Org fields are
    ''' copied.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgColorName = m_ColorName
        m_OrgName_TX = m_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgQty = m_Qty
        m_OrgExtPrice = m_ExtPrice
        m_OrgStore_ID = m_Store_ID
        m_OrgSKU_TX = m_SKU_TX
        m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshots happen only on the first call. A nested BeginEdit keeps the earlier snapshot, so a
    ''' later CancelEdit returns to the state from before the outermost edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldColorName = m_ColorName
            m_OldName_TX = m_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldQty = m_Qty
            m_OldExtPrice = m_ExtPrice
            m_OldStore_ID = m_Store_ID
            m_OldSKU_TX = m_SKU_TX
            m_OldSale_Dtl_DT = m_Sale_Dtl_DT
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the snapshot by writing fields directly, so no change notifications fire for the
    ''' reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_ColorName = m_OldColorName
            m_Name_TX = m_OldName_TX
            m_Item_ID = m_OldItem_ID
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Qty = m_OldQty
            m_ExtPrice = m_OldExtPrice
            m_Store_ID = m_OldStore_ID
            m_SKU_TX = m_OldSKU_TX
            m_Sale_Dtl_DT = m_OldSale_Dtl_DT
        End If
        ' This runs whether or not an edit was open. A new object that has a parent list is
        ' removed from it on any CancelEdit.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Every string setter follows the same three cases: empty-to-text, text-to-empty, and
    ''' text-to-different-text. Null and "" are both treated as empty. If the stored value is "" and
    ''' Nothing is assigned, neither case matches, so the field keeps "" and nothing is raised.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) Then
                ' String.Equals is ordinal and case-sensitive, so changing "Shoes" to "shoes"
                ' counts as a change and raises the notification.
                If Not value.Equals(m_Dept) Then
                    m_Dept = value
                    NotifyPropertyChanged("Dept")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Dept. Only a real change raises NotifyPropertyChanged("Category").
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) Then
                If Not value.Equals(m_Category) Then
                    m_Category = value
                    NotifyPropertyChanged("Category")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Dept. An empty-to-empty assignment is ignored.
    ''' </summary>
    Public Property ColorName() As String
        Get
            Return m_ColorName
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ColorName) Then
                m_ColorName = value
                NotifyPropertyChanged("ColorName")
            ElseIf Not String.IsNullOrEmpty(m_ColorName) And String.IsNullOrEmpty(value) Then
                m_ColorName = value
                NotifyPropertyChanged("ColorName")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ColorName) Then
                If Not value.Equals(m_ColorName) Then
                    m_ColorName = value
                    NotifyPropertyChanged("ColorName")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Dept.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable setters mirror the string rules. HasValue takes the place of the empty test, and
    ''' when both sides are Nothing nothing happens.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            ' Returning Nothing or the Value gives the same result as returning the field itself.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not value.HasValue And m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue Then
                ' Decimal equality ignores scale, so replacing 5.0 with 5.00 counts as no change
                ' and raises nothing.
                If value.Value <> m_Item_ID.Value Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Dept.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) Then
                If Not value.Equals(m_Style_TX) Then
                    m_Style_TX = value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Dept.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) Then
                If Not value.Equals(m_Size_TX) Then
                    m_Size_TX = value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Dept.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                If Not value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rules as Item_ID. A Qty of 0 is a value, so moving from Nothing to 0
    ''' raises a notification.
    ''' </summary>
    Public Property Qty() As Nullable(Of Decimal)
        Get
            If Not m_Qty.HasValue Then
                Return Nothing
            Else
                Return m_Qty.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Qty.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf Not value.HasValue And m_Qty.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf value.HasValue AndAlso m_Qty.HasValue Then
                If value.Value <> m_Qty.Value Then
                    m_Qty = value
                    NotifyPropertyChanged("Qty")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rules as Item_ID.
    ''' </summary>
    Public Property ExtPrice() As Nullable(Of Decimal)
        Get
            If Not m_ExtPrice.HasValue Then
                Return Nothing
            Else
                Return m_ExtPrice.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_ExtPrice.HasValue Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf Not value.HasValue And m_ExtPrice.HasValue Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf value.HasValue AndAlso m_ExtPrice.HasValue Then
                If value.Value <> m_ExtPrice.Value Then
                    m_ExtPrice = value
                    NotifyPropertyChanged("ExtPrice")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rules as Item_ID.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not value.HasValue And m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue Then
                If value.Value <> m_Store_ID.Value Then
                    m_Store_ID = value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property

    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SKU_TX) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(m_SKU_TX) And String.IsNullOrEmpty(value) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) Then
                If Not value.Equals(m_SKU_TX) Then
                    m_SKU_TX = value
                    NotifyPropertyChanged("SKU_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime &lt;&gt; compares ticks only and ignores Kind, so re-assigning the same instant
    ''' with a different Kind is not treated as a change.
    ''' </summary>
    Public Property Sale_Dtl_DT() As Nullable(Of DateTime)
        Get
            If Not m_Sale_Dtl_DT.HasValue Then
                Return Nothing
            Else
                Return m_Sale_Dtl_DT.Value
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And Not m_Sale_Dtl_DT.HasValue Then
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf Not value.HasValue And m_Sale_Dtl_DT.HasValue Then
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf value.HasValue AndAlso m_Sale_Dtl_DT.HasValue Then
                If value.Value <> m_Sale_Dtl_DT.Value Then
                    m_Sale_Dtl_DT = value
                    NotifyPropertyChanged("Sale_Dtl_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the baseline from the last AcceptChanges. It is Nothing until AcceptChanges has run
    ''' at least once.
    ''' </summary>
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

    Public ReadOnly Property OriginalColorName() As String
        Get
            Return m_OrgColorName
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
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

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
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

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSKU_TX() As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgSale_Dtl_DT
        End Get
    End Property

    ''' <summary>
    ''' Every row reports Nothing as its key, so code that keys on PkId cannot tell these rows
    ''' apart.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Loads and accepts in one step, so the Original* values match the dto afterwards.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoV_PromoSalesByItemReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. The call dto.DtoGUID would throw NullReferenceException.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoV_PromoSalesByItemReport, Accept As Boolean)
        ' Assignments go through the property setters. Their change rules still apply, so a
        ' Nothing string in the dto leaves an existing "" in place.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Dept = dto.Dept
        Category = dto.Category
        ColorName = dto.ColorName
        Name_TX = dto.Name_TX
        Item_ID = dto.Item_ID
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Vendor_Name_TX = dto.Vendor_Name_TX
        Qty = dto.Qty
        ExtPrice = dto.ExtPrice
        Store_ID = dto.Store_ID
        SKU_TX = dto.SKU_TX
        Sale_Dtl_DT = dto.Sale_Dtl_DT
        EndDataLoad()
        ' With Accept False, the loaded values stay as pending changes against the earlier
        ' baseline.
        If Accept Then
            AcceptChanges()
        End If
        ' Child dtos are handled only after this row's own values are loaded and, if asked,
        ' accepted.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and does not reuse the one that was loaded.
    ''' </summary>
    Public Function GetDto() As dtoV_PromoSalesByItemReport
        m_Dto = New dtoV_PromoSalesByItemReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is set. An inserted row is marked IsInserted even if HasChanges is also
        ' true, so HasChanges is sent only for rows that were not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Dept = Dept
        m_Dto.Category = Category
        m_Dto.ColorName = ColorName
        m_Dto.Name_TX = Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Qty = Qty
        m_Dto.ExtPrice = ExtPrice
        m_Dto.Store_ID = Store_ID
        m_Dto.SKU_TX = SKU_TX
        m_Dto.Sale_Dtl_DT = Sale_Dtl_DT
        ' Child dtos are gathered after the scalar fields, into the m_Dto just built.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Makes an unsaved copy of this row's values. IsDeleted and ParentList are not copied, and
    ''' AcceptChanges is not called on the copy.
    ''' </summary>
    Public Function GetClone() As V_PromoSalesByItemReport
        Dim theClone As New V_PromoSalesByItemReport()

        ' A fresh GUID keeps the clone's dto apart from this row's dto.
        theClone.DtoGUID = Guid.NewGuid
        ' Values are copied through the clone's setters, so the same change rules and
        ' notifications apply on the new object.
        theClone.Dept = Dept
        theClone.Category = Category
        theClone.ColorName = ColorName
        theClone.Name_TX = Name_TX
        theClone.Item_ID = Item_ID
        theClone.Style_TX = Style_TX
        theClone.Size_TX = Size_TX
        theClone.Vendor_Name_TX = Vendor_Name_TX
        theClone.Qty = Qty
        theClone.ExtPrice = ExtPrice
        theClone.Store_ID = Store_ID
        theClone.SKU_TX = SKU_TX
        theClone.Sale_Dtl_DT = Sale_Dtl_DT

        Return theClone
    End Function
End Class
