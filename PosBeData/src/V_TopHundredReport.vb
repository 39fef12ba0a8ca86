' Holds one row of a sales report: item, SKU, quantity, extended price, department, name, cost,
' gross profit, store, vendor, sale date and an exclude flag. Each value is kept three times: the
' current value, a snapshot taken when editing starts, and a baseline taken when changes are
' accepted. Data normally arrives through LoadDataFromDto, which routes every value through the
' property setters and then accepts them as the baseline. GetDto builds a fresh transfer object
' from the current values. BeginEdit must come before CancelEdit for a rollback to restore
' anything.
Imports GalriVik

Public Class V_TopHundredReport
    Inherits BaseBizDataObject
#Region " Internal  Data Stores "
    ''' <summary>
    ''' Link key carried to and from the transfer object; GetClone gives each copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Most recent transfer object, either loaded or built; GetDto replaces it with a new instance
    ''' on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_TopHundredReport
    Private m_Item_ID As Decimal?
    Private m_SKU_TX As String
    Private m_Qty As Decimal?
    Private m_ExtPrice As Decimal?
    Private m_Dept As String
    Private m_Name_TX As String
    Private m_cost As Decimal?
    Private m_grossprofit As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Sale_DT As Date?
    Private m_Exclude_From_Report_YN As String

    ''' <summary>
    ''' Edit snapshot written by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldSKU_TX As String
    Private m_OldQty As Decimal?
    Private m_OldExtPrice As Decimal?
    Private m_OldDept As String
    Private m_OldName_TX As String
    Private m_Oldcost As Decimal?
    Private m_Oldgrossprofit As Decimal?
    Private m_OldStore_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldSale_DT As Date?
    Private m_OldExclude_From_Report_YN As String

    ''' <summary>
    ''' Accepted baseline written by AcceptChanges and exposed through the Original accessors.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgSKU_TX As String
    Private m_OrgQty As Decimal?
    Private m_OrgExtPrice As Decimal?
    Private m_OrgDept As String
    Private m_OrgName_TX As String
    Private m_Orgcost As Decimal?
    Private m_Orggrossprofit As Decimal?
    Private m_OrgStore_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgSale_DT As Date?
    Private m_OrgExclude_From_Report_YN As String

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a row that
    ''' was never committed.
    ''' </summary>
    Friend m_ParentList As V_TopHundredReportCollection

#End Region

    ''' <summary>
    ''' LoadNew comes from the base class and runs only in this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, so no change notifications are
    ''' raised. LoadNew is not called and DtoGUID is left unset.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Decimal?, ByVal nSKU_TX As String, ByVal nQty As Decimal?, ByVal nExtPrice As Decimal?, ByVal nDept As String, _
    ByVal nName_TX As String, ByVal ncost As Decimal?, ByVal ngrossprofit As Decimal?, ByVal nStore_ID As Decimal?, ByVal nVendor_Name_TX As String, _
    ByVal nSale_DT As Date?, ByVal nExclude_From_Report_YN As String)
        m_Item_ID = nItem_ID
        m_SKU_TX = nSKU_TX
        m_Qty = nQty
        m_ExtPrice = nExtPrice
        m_Dept = nDept
        m_Name_TX = nName_TX
        m_cost = ncost
        m_grossprofit = ngrossprofit
        m_Store_ID = nStore_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Sale_DT = nSale_DT
        m_Exclude_From_Report_YN = nExclude_From_Report_YN

    End Sub
    ''' <summary>
    ''' Left out of XML serialization, so a deserialized row has no parent list until one is
    ''' assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()>
    Public Property ParentList As V_TopHundredReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_TopHundredReportCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the new baseline for the Original accessors, then lets the base
    ''' class finish its own accept step. The edit snapshot is left as it is.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgSKU_TX = m_SKU_TX
        m_OrgQty = m_Qty
        m_OrgExtPrice = m_ExtPrice
        m_OrgDept = m_Dept
        m_OrgName_TX = m_Name_TX
        m_Orgcost = m_cost
        m_Orggrossprofit = m_grossprofit
        m_OrgStore_ID = m_Store_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgSale_DT = m_Sale_DT
        m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN


        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Nested calls keep the snapshot from the first call, so a later CancelEdit returns to the
    ''' state before the outermost BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Do this only if you are not already in edit mode, 
            '  otherwise, you would keep overwriting your original settings
            '  each time they make a change
            m_OldItem_ID = m_Item_ID
            m_OldSKU_TX = m_SKU_TX
            m_OldQty = m_Qty
            m_OldExtPrice = m_ExtPrice
            m_OldDept = m_Dept
            m_OldName_TX = m_Name_TX
            m_Oldcost = m_cost
            m_Oldgrossprofit = m_grossprofit
            m_OldStore_ID = m_Store_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldSale_DT = m_Sale_DT
            m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Without a prior BeginEdit the values are left alone. A new object is still removed from its
    ''' parent list whether or not an edit was open, so cancelling the first edit of a freshly added
    ''' row removes it.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Reset only if coming out of an Edit
            m_Item_ID = m_OldItem_ID
            m_SKU_TX = m_OldSKU_TX
            m_Qty = m_OldQty
            m_ExtPrice = m_OldExtPrice
            m_Dept = m_OldDept
            m_Name_TX = m_OldName_TX
            m_cost = m_Oldcost
            m_grossprofit = m_Oldgrossprofit
            m_Store_ID = m_OldStore_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Sale_DT = m_OldSale_DT
            m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN

        End If
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

#Region "Public Properties"
    ''' <summary>
    ''' Contains a unique identifier which is used for inter
    ''' object linkage within the Data transfer objects.  Not 
    ''' to be confused with or used in place of a database
    ''' primary key value.
    ''' </summary>
    ''' <value>Guid</value>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Every nullable setter follows the same three-way test and notifies only on a real change:
    ''' null to value, value to null, or value to a different value. Setting null over null, or an
    ''' equal value, does nothing. Decimal equality ignores scale, so setting 1.00 over a stored 1.0
    ''' is equal: there is no notification, and the stored 1.0 is kept.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            ' Returning Nothing or Value gives the same result as returning the field itself.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And (Not m_Item_ID.HasValue)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And (Not Value.HasValue)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String setters treat null and empty as the same thing. Setting "" over Nothing, or Nothing
    ''' over "", raises no notification and leaves the old one of the two in place. Setting "" over
    ''' "abc" takes the second branch, stores "" and notifies.
    ''' </summary>
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal Value As String)
            ' Plain And evaluates both sides, but both are IsNullOrEmpty calls, so neither side
            ' can throw.
            If (Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_SKU_TX))) Then
                m_SKU_TX = Value
                NotifyPropertyChanged("SKU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_SKU_TX) And (String.IsNullOrEmpty(Value))) Then
                m_SKU_TX = Value
                NotifyPropertyChanged("SKU_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) AndAlso Not Value.Equals(m_SKU_TX)) Then
                m_SKU_TX = Value
                NotifyPropertyChanged("SKU_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same null and equality rules as Item_ID.
    ''' </summary>
    Public Property Qty() As Decimal?
        Get
            If Not m_Qty.HasValue Then
                Return Nothing
            Else
                Return m_Qty.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And (Not m_Qty.HasValue)) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf (m_Qty.HasValue And (Not Value.HasValue)) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf (Value.HasValue AndAlso m_Qty.HasValue AndAlso Not Value.Equals(m_Qty)) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property
    Public Property ExtPrice() As Decimal?
        Get
            If Not m_ExtPrice.HasValue Then
                Return Nothing
            Else
                Return m_ExtPrice.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And (Not m_ExtPrice.HasValue)) Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
            ElseIf (m_ExtPrice.HasValue And (Not Value.HasValue)) Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
            ElseIf (Value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not Value.Equals(m_ExtPrice)) Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same empty-as-null rule as SKU_TX.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Dept))) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(m_Dept) And (String.IsNullOrEmpty(Value))) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not Value.Equals(m_Dept)) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Name_TX))) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And (String.IsNullOrEmpty(Value))) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as given. Nothing here ties it to ExtPrice or grossprofit.
    ''' </summary>
    Public Property cost() As Decimal?
        Get
            If Not m_cost.HasValue Then
                Return Nothing
            Else
                Return m_cost.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And (Not m_cost.HasValue)) Then
                m_cost = Value
                NotifyPropertyChanged("cost")
            ElseIf (m_cost.HasValue And (Not Value.HasValue)) Then
                m_cost = Value
                NotifyPropertyChanged("cost")
            ElseIf (Value.HasValue AndAlso m_cost.HasValue AndAlso Not Value.Equals(m_cost)) Then
                m_cost = Value
                NotifyPropertyChanged("cost")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Kept independent of cost and ExtPrice. No calculation in this class updates it when those
    ''' change.
    ''' </summary>
    Public Property grossprofit() As Decimal?
        Get
            If Not m_grossprofit.HasValue Then
                Return Nothing
            Else
                Return m_grossprofit.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And (Not m_grossprofit.HasValue)) Then
                m_grossprofit = Value
                NotifyPropertyChanged("grossprofit")
            ElseIf (m_grossprofit.HasValue And (Not Value.HasValue)) Then
                m_grossprofit = Value
                NotifyPropertyChanged("grossprofit")
            ElseIf (Value.HasValue AndAlso m_grossprofit.HasValue AndAlso Not Value.Equals(m_grossprofit)) Then
                m_grossprofit = Value
                NotifyPropertyChanged("grossprofit")
            End If
        End Set
    End Property
    Public Property Store_ID() As Decimal?
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And (Not m_Store_ID.HasValue)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And (Not Value.HasValue)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Vendor_Name_TX))) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And (String.IsNullOrEmpty(Value))) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable Date equality compares the full value including time, so a different time on the
    ''' same day counts as a change.
    ''' </summary>
    Public Property Sale_DT() As Date?
        Get
            If Not m_Sale_DT.HasValue Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            If (Value.HasValue And (Not m_Sale_DT.HasValue)) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (m_Sale_DT.HasValue And (Not Value.HasValue)) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (Value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not Value.Equals(m_Sale_DT)) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty string is accepted; no check limits it to particular letters.
    ''' </summary>
    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Exclude_From_Report_YN))) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) And (String.IsNullOrEmpty(Value))) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) AndAlso Not Value.Equals(m_Exclude_From_Report_YN)) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            End If
        End Set
    End Property
#End Region

#Region "Original Value Accessors"

#Region "Original Property Accessors"
    ''' <summary>
    ''' These return the baseline from the last AcceptChanges, not the BeginEdit snapshot. They stay
    ''' Nothing until AcceptChanges has run.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSKU_TX() As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalQty() As Decimal?
        Get
            Return m_OrgQty
        End Get
    End Property

    Public ReadOnly Property OriginalExtPrice() As Decimal?
        Get
            Return m_OrgExtPrice
        End Get
    End Property

    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property Originalcost() As Decimal?
        Get
            Return m_Orgcost
        End Get
    End Property

    Public ReadOnly Property Originalgrossprofit() As Decimal?
        Get
            Return m_Orggrossprofit
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DT() As Date?
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property
#End Region

#End Region

    ''' <summary>
    ''' Always Nothing, so this row offers no key of its own to the base class.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Loads the values and accepts them as the baseline in one step.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_TopHundredReport)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, because its members are read straight away. The values go through
    ''' the setters, so they follow the same change rules, and they are loaded between StartDataLoad
    ''' and EndDataLoad. If Accept is False the baseline keeps whatever it held before, so the
    ''' Original accessors still show the earlier values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_TopHundredReport, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken over before the field values, in the same load block.
        Me.IsDeleted = dto.IsDeleted
        Me.Item_ID = dto.Item_ID
        Me.SKU_TX = dto.SKU_TX
        Me.Qty = dto.Qty
        Me.ExtPrice = dto.ExtPrice
        Me.Dept = dto.Dept
        Me.Name_TX = dto.Name_TX
        Me.cost = dto.cost
        Me.grossprofit = dto.grossprofit
        Me.Store_ID = dto.Store_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Sale_DT = dto.Sale_DT
        Me.Exclude_From_Report_YN = dto.Exclude_From_Report_YN

        EndDataLoad()
        ' Accepting happens after EndDataLoad and before the child load, so the baseline holds
        ' exactly the values just loaded.
        If Accept Then AcceptChanges()
        ' Child loading runs whether or not the changes were accepted.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Every call builds a new transfer object. Only the current values are sent; the baseline and
    ''' edit snapshot are not.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_TopHundredReport
        m_Dto = New PosCommon.dtoV_TopHundredReport With {.DtoGUID = Me.DtoGUID, .IsDeleted = Me.IsDeleted}
        ' An inserted row is marked only as inserted, even if it also has changes. HasChanges is
        ' set only for rows that were not inserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.SKU_TX = Me.SKU_TX
        m_Dto.Qty = Me.Qty
        m_Dto.ExtPrice = Me.ExtPrice
        m_Dto.Dept = Me.Dept
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.cost = Me.cost
        m_Dto.grossprofit = Me.grossprofit
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Exclude_From_Report_YN = Me.Exclude_From_Report_YN

        ' Runs after every field is filled and uses m_Dto, which now points at the new object.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy gets a new DtoGUID and values set through its setters. It has no parent list, no
    ''' deleted flag and no accepted baseline, because AcceptChanges is not called on it.
    ''' </summary>
    Public Function GetClone() As V_TopHundredReport
        Return New V_TopHundredReport With {.DtoGUID = Guid.NewGuid(), .Item_ID = Me.Item_ID, _
    .SKU_TX = Me.SKU_TX, _
    .Qty = Me.Qty, _
    .ExtPrice = Me.ExtPrice, _
    .Dept = Me.Dept, _
    .Name_TX = Me.Name_TX, _
    .cost = Me.cost, _
    .grossprofit = Me.grossprofit, _
    .Store_ID = Me.Store_ID, _
    .Vendor_Name_TX = Me.Vendor_Name_TX, _
    .Sale_DT = Me.Sale_DT, _
    .Exclude_From_Report_YN = Me.Exclude_From_Report_YN _
   }
    End Function

End Class
