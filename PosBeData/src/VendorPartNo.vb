' Holds one vendor part number record for an item as an editable object, with current values plus
' two snapshots of every field: one taken at the start of an edit and one taken when changes are
' accepted. Data comes in through the field constructor, which writes backing fields directly, or
' through LoadDataFromDto, which sends each value through the change-notifying setters between
' StartDataLoad and EndDataLoad and then may accept the result as the original state. BeginEdit
' copies current values into the Old fields, and CancelEdit copies them back and drops a
' never-saved object from its ParentList. AcceptChanges copies current values into the Org fields
' that the Original properties return. GetDto and GetClone work the other way, building a fresh
' transfer object or a new separate instance from the current values.
Imports GalriVik
Imports PosCommon

Public Class VendorPartNo
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Last transfer object handled. LoadDataFromDto sets it to the incoming dto, and each GetDto
    ''' call replaces it with a newly built one.
    ''' </summary>
    Private m_Dto As dtoVendorPartNo

    ''' <summary>
    ''' Assigns starting values through the public setters, so each assignment that changes a value
    ''' raises its property-changed notification. Order_Item_ID gets 0, which is a real value and
    ''' not an empty Nullable, so later null checks on it see a value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Min_Qty_NR = 1
        Order_Qty_NR = 1
        Order_Item_ID = 0
        Order_YN = "Y"
        Activ_YN = "Y"

    End Sub
    ''' <summary>
    ''' These three auto-properties hold state outside the field set. LoadDataFromDto, GetDto,
    ''' GetClone, BeginEdit, CancelEdit and AcceptChanges never read or write them, so they are not
    ''' transferred, cloned, snapshotted or rolled back.
    ''' </summary>
    Public Property ForceUpdated_TF As Boolean
    Public Property Parent_Item_ID As Integer
    Public Property Store_Catalog_ID As Integer

    'Standard default Constructor
    Public Sub New()
        ' All starting state comes from LoadNew; this constructor assigns nothing else.
        LoadNew()
    End Sub

    'Constructor with required fields
    Public Sub New(
         ByVal nPart_ID As System.Nullable(Of Decimal), ByVal nVendorPartNo As String, ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nMin_Qty_NR As System.Nullable(Of Decimal), ByVal nOrder_Qty_NR As System.Nullable(Of Decimal), ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nOrder_YN As String, ByVal nOrder_Item_ID As System.Nullable(Of Decimal), ByVal nExtra_Cost_NR As System.Nullable(Of Decimal), ByVal nFreight_Cost_NR As System.Nullable(Of Decimal), ByVal nSugg_Price_NR As System.Nullable(Of Decimal), ByVal nSugg_Margin_NR As System.Nullable(Of Decimal), ByVal nCost_Discount_NR As System.Nullable(Of Decimal), ByVal nDefault_Vendor_YN As String, ByVal nVendor_PO_Description_TX As String
          )
        ' Writes the backing fields directly and skips the setters. As a result no change
        ' notifications fire, the empty-versus-Nothing string rules do not apply, and LoadNew is
        ' not called. The Old and Org snapshots stay unset, and DtoGUID is not assigned here.
        m_Part_ID = nPart_ID
        m_VendorPartNo = nVendorPartNo
        m_Item_ID = nItem_ID
        m_Vendor_ID = nVendor_ID
        m_Min_Qty_NR = nMin_Qty_NR
        m_Order_Qty_NR = nOrder_Qty_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Order_YN = nOrder_YN
        m_Order_Item_ID = nOrder_Item_ID
        m_Extra_Cost_NR = nExtra_Cost_NR
        m_Freight_Cost_NR = nFreight_Cost_NR
        m_Sugg_Price_NR = nSugg_Price_NR
        m_Sugg_Margin_NR = nSugg_Margin_NR
        m_Cost_Discount_NR = nCost_Discount_NR
        m_Default_Vendor_YN = nDefault_Vendor_YN
        m_Vendor_PO_Description_TX = nVendor_PO_Description_TX

    End Sub

    'Parent list property
    Friend m_ParentList As VendorPartNoCollection
    ''' <summary>
    ''' Collection that holds this object. The field is Friend, so code in the same assembly can set
    ''' it without going through this property. CancelEdit uses it to remove a new object from the
    ''' list.
    ''' </summary>
    Property ParentList As VendorPartNoCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As VendorPartNoCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline by copying every field into its Org counterpart.
    ''' The copies are complete before MyBase.AcceptChanges runs, so the base call runs with
    ''' originals already equal to the current values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'stores original values and resets has changes to false
        m_OrgPart_ID = m_Part_ID
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgItem_ID = m_Item_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgMin_Qty_NR = m_Min_Qty_NR
        m_OrgOrder_Qty_NR = m_Order_Qty_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgOrder_YN = m_Order_YN
        m_OrgOrder_Item_ID = m_Order_Item_ID
        m_OrgExtra_Cost_NR = m_Extra_Cost_NR
        m_OrgFreight_Cost_NR = m_Freight_Cost_NR
        m_OrgSugg_Price_NR = m_Sugg_Price_NR
        m_OrgSugg_Margin_NR = m_Sugg_Margin_NR
        m_OrgCost_Discount_NR = m_Cost_Discount_NR
        m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
        m_OrgVendor_PO_Description_TX = m_Vendor_PO_Description_TX

        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Saves the current values into the Old fields for CancelEdit. Only the first call of an edit
    ''' session takes the snapshot, so a cancel returns to the state before that first call. For
    ''' example, with Min_Qty_NR at 1: BeginEdit, set it to 5, BeginEdit again, set it to 9, then
    ''' CancelEdit gives back 1, not 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldPart_ID = m_Part_ID
            m_OldVendorPartNo = m_VendorPartNo
            m_OldItem_ID = m_Item_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldMin_Qty_NR = m_Min_Qty_NR
            m_OldOrder_Qty_NR = m_Order_Qty_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldOrder_YN = m_Order_YN
            m_OldOrder_Item_ID = m_Order_Item_ID
            m_OldExtra_Cost_NR = m_Extra_Cost_NR
            m_OldFreight_Cost_NR = m_Freight_Cost_NR
            m_OldSugg_Price_NR = m_Sugg_Price_NR
            m_OldSugg_Margin_NR = m_Sugg_Margin_NR
            m_OldCost_Discount_NR = m_Cost_Discount_NR
            m_OldDefault_Vendor_YN = m_Default_Vendor_YN
            m_OldVendor_PO_Description_TX = m_Vendor_PO_Description_TX
        End If
        ' Set on every call, repeated ones included, so CancelEdit knows a snapshot exists.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores fields straight from the Old snapshot without using the setters, so no
    ''' property-changed notifications are raised for the rolled-back values. IsDeleted, DtoGUID and
    ''' the three auto-properties are not part of the snapshot and keep their current values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an active edit there is no snapshot to restore, so the field values are left as
        ' they are.
        If m_Editing Then
            m_Part_ID = m_OldPart_ID
            m_VendorPartNo = m_OldVendorPartNo
            m_Item_ID = m_OldItem_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Min_Qty_NR = m_OldMin_Qty_NR
            m_Order_Qty_NR = m_OldOrder_Qty_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Order_YN = m_OldOrder_YN
            m_Order_Item_ID = m_OldOrder_Item_ID
            m_Extra_Cost_NR = m_OldExtra_Cost_NR
            m_Freight_Cost_NR = m_OldFreight_Cost_NR
            m_Sugg_Price_NR = m_OldSugg_Price_NR
            m_Sugg_Margin_NR = m_OldSugg_Margin_NR
            m_Cost_Discount_NR = m_OldCost_Discount_NR
            m_Default_Vendor_YN = m_OldDefault_Vendor_YN
            m_Vendor_PO_Description_TX = m_OldVendor_PO_Description_TX
        End If

        ' This check sits outside the editing guard. A new object with a parent list is removed
        ' from that list on every CancelEdit, whether or not BeginEdit was called first.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        End If
        ' Closing the session lets the next BeginEdit take a fresh snapshot instead of keeping the
        ' old one.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Identifier that links this instance to its transfer object. LoadDataFromDto copies it in
    ''' from the dto, GetDto copies it out, and GetClone gives the copy a new Guid. It is not in
    ''' either snapshot.
    ''' </summary>
    Private m_DtoGUID As Guid
    Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Private m_Part_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Primary key, also returned by PkId. Like every Nullable property here, the getter returns an
    ''' empty Nullable when the field has no value and the stored value otherwise.
    ''' </summary>
    Public Property Part_ID() As System.Nullable(Of Decimal)
        Get
            If m_Part_ID Is Nothing Then Return Nothing
            Return m_Part_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The setter stores and notifies only on a real change, split into three cases: empty
            ' to value, value to empty, and value to a different value. Assigning the value
            ' already held, or empty over empty, matches no branch and raises nothing.
            If Value IsNot Nothing _
               And m_Part_ID Is Nothing _
            Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf m_Part_ID IsNot Nothing _
               And Value Is Nothing _
            Then
                ' Going back to empty is reported the same way as setting a value, so clearing a
                ' field still raises a notification.
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf Value IsNot Nothing _
               AndAlso m_Part_ID IsNot Nothing _
               AndAlso Not Value.Equals(m_Part_ID) _
            Then
                ' Decimal equality ignores trailing zeros, so setting 1.00 over a stored 1.0
                ' counts as no change. The old value, with its old scale, is kept and no
                ' notification is sent.
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    Private m_VendorPartNo As String
    ''' <summary>
    ''' Getter and setter both work on m_VendorPartNo. LoadDataFromDto, GetDto and GetClone map the
    ''' dto's VendorPartNo through this property.
    ''' </summary>
    Public Property jmb() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            ' The string setters treat Nothing and the empty string as the same empty state.
            ' Setting an empty string over Nothing, or Nothing over an empty string, matches no
            ' branch, so the stored value keeps its form; a field holding Nothing still holds
            ' Nothing after an empty string is assigned.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = Value
                ' Notifications from this setter carry the name VendorPartNo, so listeners
                ' matching on property names see changes to jmb under that name.
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(Value) Then
                ' Clearing stores the incoming value as passed, so a field can go from text to
                ' either Nothing or an empty string, depending on what the caller supplied.
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not Value.Equals(m_VendorPartNo) Then
                ' String.Equals here is ordinal and case-sensitive, so changing a to A counts as a
                ' change and raises a notification.
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    Private m_Item_ID As System.Nullable(Of Decimal)
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then Return Nothing
            Return m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Item_ID Is Nothing _
            Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value IsNot Nothing _
               AndAlso m_Item_ID IsNot Nothing _
               AndAlso Not Value.Equals(m_Item_ID) _
            Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Private m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Stored as given; no check ties this value to any vendor record, and an empty Nullable is
    ''' accepted.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then Return Nothing
            Return m_Vendor_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Vendor_ID Is Nothing _
            Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value IsNot Nothing _
               AndAlso m_Vendor_ID IsNot Nothing _
               AndAlso Not Value.Equals(m_Vendor_ID) _
            Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    Private m_Min_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Starts at 1 through LoadDefaults. No lower bound is enforced, so 0 or a negative quantity is
    ''' stored like any other value.
    ''' </summary>
    Public Property Min_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Min_Qty_NR Is Nothing Then Return Nothing
            Return m_Min_Qty_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Min_Qty_NR Is Nothing _
            Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf m_Min_Qty_NR IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Value IsNot Nothing _
               AndAlso m_Min_Qty_NR IsNot Nothing _
               AndAlso Not Value.Equals(m_Min_Qty_NR) _
            Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    Private m_Order_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Also defaults to 1 in LoadDefaults. Nothing here compares it with Min_Qty_NR, so an order
    ''' quantity below the minimum is stored as given.
    ''' </summary>
    Public Property Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Order_Qty_NR Is Nothing Then Return Nothing
            Return m_Order_Qty_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Order_Qty_NR Is Nothing _
            Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf m_Order_Qty_NR IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf Value IsNot Nothing _
               AndAlso m_Order_Qty_NR IsNot Nothing _
               AndAlso Not Value.Equals(m_Order_Qty_NR) _
            Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            End If
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Date equality compares the full value including the time of day. Assigning the same day with
    ''' a different time counts as a change and notifies.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If m_Creat_DT Is Nothing Then Return Nothing
            Return m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing _
               And m_Creat_DT Is Nothing _
            Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing _
               AndAlso m_Creat_DT IsNot Nothing _
               AndAlso Not Value.Equals(m_Creat_DT) _
            Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of Date)
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If m_Mod_DT Is Nothing Then Return Nothing
            Return m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing _
               And m_Mod_DT Is Nothing _
            Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing _
               AndAlso m_Mod_DT IsNot Nothing _
               AndAlso Not Value.Equals(m_Mod_DT) _
            Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    ''' <summary>
    ''' Defaults to Y in LoadDefaults. The setter accepts any text, so values other than Y or N are
    ''' stored as given.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_Order_YN As String
    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Order_YN) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(m_Order_YN) And String.IsNullOrEmpty(Value) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Order_YN) AndAlso Not Value.Equals(m_Order_YN) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            End If
        End Set
    End Property

    Private m_Order_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' LoadDefaults sets this to 0, so a new object reports a value here, not an empty Nullable,
    ''' until something clears it.
    ''' </summary>
    Public Property Order_Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Order_Item_ID Is Nothing Then Return Nothing
            Return m_Order_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Order_Item_ID Is Nothing _
            Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf m_Order_Item_ID IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf Value IsNot Nothing _
               AndAlso m_Order_Item_ID IsNot Nothing _
               AndAlso Not Value.Equals(m_Order_Item_ID) _
            Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            End If
        End Set
    End Property

    Private m_Extra_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' No range check is applied to this or the other cost and price amounts, so negative numbers
    ''' are stored as given.
    ''' </summary>
    Public Property Extra_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If m_Extra_Cost_NR Is Nothing Then Return Nothing
            Return m_Extra_Cost_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Extra_Cost_NR Is Nothing _
            Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf m_Extra_Cost_NR IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf Value IsNot Nothing _
               AndAlso m_Extra_Cost_NR IsNot Nothing _
               AndAlso Not Value.Equals(m_Extra_Cost_NR) _
            Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            End If
        End Set
    End Property

    Private m_Freight_Cost_NR As System.Nullable(Of Decimal)
    Public Property Freight_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If m_Freight_Cost_NR Is Nothing Then Return Nothing
            Return m_Freight_Cost_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Freight_Cost_NR Is Nothing _
            Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf m_Freight_Cost_NR IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf Value IsNot Nothing _
               AndAlso m_Freight_Cost_NR IsNot Nothing _
               AndAlso Not Value.Equals(m_Freight_Cost_NR) _
            Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            End If
        End Set
    End Property

    Private m_Sugg_Price_NR As System.Nullable(Of Decimal)
    Public Property Sugg_Price_NR() As System.Nullable(Of Decimal)
        Get
            If m_Sugg_Price_NR Is Nothing Then Return Nothing
            Return m_Sugg_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Sugg_Price_NR Is Nothing _
            Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf m_Sugg_Price_NR IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf Value IsNot Nothing _
               AndAlso m_Sugg_Price_NR IsNot Nothing _
               AndAlso Not Value.Equals(m_Sugg_Price_NR) _
            Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            End If
        End Set
    End Property

    Private m_Sugg_Margin_NR As System.Nullable(Of Decimal)
    Public Property Sugg_Margin_NR() As System.Nullable(Of Decimal)
        Get
            If m_Sugg_Margin_NR Is Nothing Then Return Nothing
            Return m_Sugg_Margin_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Sugg_Margin_NR Is Nothing _
            Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf m_Sugg_Margin_NR IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf Value IsNot Nothing _
               AndAlso m_Sugg_Margin_NR IsNot Nothing _
               AndAlso Not Value.Equals(m_Sugg_Margin_NR) _
            Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            End If
        End Set
    End Property

    Private m_Cost_Discount_NR As System.Nullable(Of Decimal)
    Public Property Cost_Discount_NR() As System.Nullable(Of Decimal)
        Get
            If m_Cost_Discount_NR Is Nothing Then Return Nothing
            Return m_Cost_Discount_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing _
               And m_Cost_Discount_NR Is Nothing _
            Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf m_Cost_Discount_NR IsNot Nothing _
               And Value Is Nothing _
            Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf Value IsNot Nothing _
               AndAlso m_Cost_Discount_NR IsNot Nothing _
               AndAlso Not Value.Equals(m_Cost_Discount_NR) _
            Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            End If
        End Set
    End Property

    Private m_Default_Vendor_YN As String
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_Vendor_YN) And String.IsNullOrEmpty(Value) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso Not Value.Equals(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property

    Private m_Vendor_PO_Description_TX As String
    ''' <summary>
    ''' No length limit or trimming is applied; the text is stored exactly as assigned, subject only
    ''' to the empty-versus-Nothing rule above.
    ''' </summary>
    Public Property Vendor_PO_Description_TX() As String
        Get
            Return m_Vendor_PO_Description_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_PO_Description_TX) Then
                m_Vendor_PO_Description_TX = Value
                NotifyPropertyChanged("Vendor_PO_Description_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_PO_Description_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_PO_Description_TX = Value
                NotifyPropertyChanged("Vendor_PO_Description_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_PO_Description_TX) AndAlso Not Value.Equals(m_Vendor_PO_Description_TX) Then
                m_Vendor_PO_Description_TX = Value
                NotifyPropertyChanged("Vendor_PO_Description_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Pre-edit snapshot. Only the first BeginEdit of a session writes it, and only CancelEdit
    ''' reads it.
    ''' </summary>
    Private m_OldPart_ID As System.Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldMin_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldOrder_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldOrder_YN As String
    Private m_OldOrder_Item_ID As System.Nullable(Of Decimal)
    Private m_OldExtra_Cost_NR As System.Nullable(Of Decimal)
    Private m_OldFreight_Cost_NR As System.Nullable(Of Decimal)
    Private m_OldSugg_Price_NR As System.Nullable(Of Decimal)
    Private m_OldSugg_Margin_NR As System.Nullable(Of Decimal)
    Private m_OldCost_Discount_NR As System.Nullable(Of Decimal)
    Private m_OldDefault_Vendor_YN As String
    Private m_OldVendor_PO_Description_TX As String

    ''' <summary>
    ''' Accepted-original snapshot. Only AcceptChanges writes it, so each field keeps what it held
    ''' when AcceptChanges last ran and stays unset before the first run.
    ''' </summary>
    Private m_OrgPart_ID As System.Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgMin_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgOrder_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgOrder_YN As String
    Private m_OrgOrder_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgExtra_Cost_NR As System.Nullable(Of Decimal)
    Private m_OrgFreight_Cost_NR As System.Nullable(Of Decimal)
    Private m_OrgSugg_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgSugg_Margin_NR As System.Nullable(Of Decimal)
    Private m_OrgCost_Discount_NR As System.Nullable(Of Decimal)
    Private m_OrgDefault_Vendor_YN As String
    Private m_OrgVendor_PO_Description_TX As String

    'Original value properties
    ReadOnly Property OriginalPart_ID() As System.Nullable(Of Decimal)
        Get
            ' Each Original property returns the value captured by the last AcceptChanges. Later
            ' edits, and edits that were cancelled, do not change it.
            Return m_OrgPart_ID
        End Get
    End Property
    ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    ReadOnly Property OriginalMin_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMin_Qty_NR
        End Get
    End Property
    ReadOnly Property OriginalOrder_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Qty_NR
        End Get
    End Property
    ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    ReadOnly Property OriginalOrder_YN() As String
        Get
            Return m_OrgOrder_YN
        End Get
    End Property
    ReadOnly Property OriginalOrder_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Item_ID
        End Get
    End Property
    ReadOnly Property OriginalExtra_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgExtra_Cost_NR
        End Get
    End Property
    ReadOnly Property OriginalFreight_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgFreight_Cost_NR
        End Get
    End Property
    ReadOnly Property OriginalSugg_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSugg_Price_NR
        End Get
    End Property
    ReadOnly Property OriginalSugg_Margin_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSugg_Margin_NR
        End Get
    End Property
    ReadOnly Property OriginalCost_Discount_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_Discount_NR
        End Get
    End Property
    ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return m_OrgDefault_Vendor_YN
        End Get
    End Property
    ReadOnly Property OriginalVendor_PO_Description_TX() As String
        Get
            Return m_OrgVendor_PO_Description_TX
        End Get
    End Property

    Overrides ReadOnly Property PkId() As Object
        Get
            ' Overrides the base key with Part_ID, so the key is Nothing until a part id is
            ' assigned.
            Return Part_ID
        End Get
    End Property
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoVendorPartNo)
        ' The one-argument form always accepts, so the loaded values become the Original values.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values go through the setters, so each change raises a notification and the string rules
    ''' apply. A dto empty string over a current Nothing leaves Nothing, while a dto Nothing over
    ''' current text clears it. An empty Nullable in the dto clears the matching field.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoVendorPartNo, ByVal Accept As Boolean)
        StartDataLoad() '---Prevents save during load and added validation during read
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' IsDeleted is copied as is. It is not part of the Old or Org snapshots, so CancelEdit
        ' does not restore it.
        IsDeleted = dto.IsDeleted
        Part_ID = dto.Part_ID
        jmb = dto.VendorPartNo
        Item_ID = dto.Item_ID
        Vendor_ID = dto.Vendor_ID
        Min_Qty_NR = dto.Min_Qty_NR
        Order_Qty_NR = dto.Order_Qty_NR
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Order_YN = dto.Order_YN
        Order_Item_ID = dto.Order_Item_ID
        Extra_Cost_NR = dto.Extra_Cost_NR
        Freight_Cost_NR = dto.Freight_Cost_NR
        Sugg_Price_NR = dto.Sugg_Price_NR
        Sugg_Margin_NR = dto.Sugg_Margin_NR
        Cost_Discount_NR = dto.Cost_Discount_NR
        Default_Vendor_YN = dto.Default_Vendor_YN
        Vendor_PO_Description_TX = dto.Vendor_PO_Description_TX
        EndDataLoad() '---Prevents save during load and added validation during read
        ' AcceptChanges runs after EndDataLoad, so the Org snapshot records the fully loaded
        ' state. With Accept set to False, the previous originals stay and the loaded values show
        ' up as differences from them.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded last, after the optional accept, once this object's own fields are
        ' in their loaded state.
        LoadDataInChildDtos()

    End Sub
    Public Function GetDto() As dtoVendorPartNo
        ' A new dto is built on every call, so a dto returned earlier is not changed by this call,
        ' and m_Dto always points at the latest one.
        m_Dto = New dtoVendorPartNo
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority over HasChanges. An inserted object that was also edited is
        ' marked only as inserted, and an unchanged existing object sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Part_ID = Part_ID  'PK
        m_Dto.VendorPartNo = jmb
        m_Dto.Item_ID = Item_ID
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Min_Qty_NR = Min_Qty_NR
        m_Dto.Order_Qty_NR = Order_Qty_NR
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Order_YN = Order_YN
        m_Dto.Order_Item_ID = Order_Item_ID
        m_Dto.Extra_Cost_NR = Extra_Cost_NR
        m_Dto.Freight_Cost_NR = Freight_Cost_NR
        m_Dto.Sugg_Price_NR = Sugg_Price_NR
        m_Dto.Sugg_Margin_NR = Sugg_Margin_NR
        m_Dto.Cost_Discount_NR = Cost_Discount_NR
        m_Dto.Default_Vendor_YN = Default_Vendor_YN
        m_Dto.Vendor_PO_Description_TX = Vendor_PO_Description_TX

        ' Called after every field is copied and m_Dto holds the new instance.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Builds a separate copy through the default constructor and the public setters. IsDeleted,
    ''' ParentList, both snapshots, the edit state and the three auto-properties are not copied.
    ''' </summary>
    Public Function GetClone() As VendorPartNo
        Dim objmb As New VendorPartNo
        ' A fresh Guid keeps the copy from sharing the source's DtoGUID. Part_ID is still copied,
        ' so both objects report the same PkId.
        objmb.DtoGUID = Guid.NewGuid()
        objmb.Part_ID = Me.Part_ID
        ' Copying through the setters applies their rules. For example, if the source holds an
        ' empty string and the new object holds Nothing for the same field, the copy keeps
        ' Nothing.
        objmb.jmb = Me.jmb
        objmb.Item_ID = Me.Item_ID
        objmb.Vendor_ID = Me.Vendor_ID
        objmb.Min_Qty_NR = Me.Min_Qty_NR
        objmb.Order_Qty_NR = Me.Order_Qty_NR
        objmb.Creat_DT = Me.Creat_DT
        objmb.Creat_BY = Me.Creat_BY
        objmb.Mod_DT = Me.Mod_DT
        objmb.Mod_BY = Me.Mod_BY
        objmb.Activ_YN = Me.Activ_YN
        objmb.Order_YN = Me.Order_YN
        objmb.Order_Item_ID = Me.Order_Item_ID
        objmb.Extra_Cost_NR = Me.Extra_Cost_NR
        objmb.Freight_Cost_NR = Me.Freight_Cost_NR
        objmb.Sugg_Price_NR = Me.Sugg_Price_NR
        objmb.Sugg_Margin_NR = Me.Sugg_Margin_NR
        objmb.Cost_Discount_NR = Me.Cost_Discount_NR
        objmb.Default_Vendor_YN = Me.Default_Vendor_YN
        objmb.Vendor_PO_Description_TX = Me.Vendor_PO_Description_TX
        ' The copy is returned without AcceptChanges being called on it, so its Original values
        ' are not taken from the source.
        Return objmb

    End Function
End Class
