' Holds one vendor part record as an editable object derived from BaseBizDataObject, with
' twenty-two fields kept in three parallel copies: the current values, an edit snapshot written by
' BeginEdit and an accepted baseline written by AcceptChanges. Callers change current values
' through the property setters, which store a value and call NotifyPropertyChanged only when the
' new value differs from the stored one. CancelEdit copies the snapshot back over the current
' values, while AcceptChanges promotes the current values to the baseline read by the Original*
' properties. An instance may be linked to a LocalVendorPartNoCollection, from which it takes its
' connections and out of which CancelEdit drops it while it is still new. GetClone builds a fresh
' object carrying only the current values.
Imports GalriVik

''' <summary>
''' The three field sets below list the same twenty-two fields in the same order, and AcceptChanges,
''' BeginEdit and CancelEdit each copy them field by field. A field added to one set must be added
''' to all three sets and to all three methods, or its edits will not be restored or accepted.
''' </summary>
Public Class LocalVendorPartNo
    Inherits BaseBizDataObject

#Region " Private Members "

    ''' <summary>
    ''' Current values. The public properties read and write these, PkId exposes Part_ID, and the
    ''' constructor with arguments fills them directly.
    ''' </summary>
    Private m_Part_ID As System.Nullable(Of Decimal)
    Private m_VendorPartNo As String
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The _NR fields are strings, so their setters compare text and not numbers: replacing "5"
    ''' with "5.0" counts as a change and raises a notification.
    ''' </summary>
    Private m_Min_Qty_NR As String
    Private m_Order_Qty_NR As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Order_YN As String
    Private m_Vendor_Name_TX As String
    Private m_Cost_NR As String
    Private m_Order_Item_ID As System.Nullable(Of Decimal)
    Private m_Extra_Cost_NR As String
    Private m_Freight_Cost_NR As String
    Private m_Cost_Discount_NR As String
    Private m_Sugg_Price_NR As String
    Private m_Sugg_Margin_NR As String
    Private m_Default_Vendor_YN As String
    Private m_Case_Cost_NR As String

    ''' <summary>
    ''' Edit snapshot. BeginEdit writes it on the first call of an edit, and CancelEdit copies it
    ''' back over the current values.
    ''' </summary>
    Private m_OldPart_ID As System.Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldMin_Qty_NR As String
    Private m_OldOrder_Qty_NR As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldOrder_YN As String
    Private m_OldVendor_Name_TX As String
    Private m_OldCost_NR As String
    Private m_OldOrder_Item_ID As System.Nullable(Of Decimal)
    Private m_OldExtra_Cost_NR As String
    Private m_OldFreight_Cost_NR As String
    Private m_OldCost_Discount_NR As String
    Private m_OldSugg_Price_NR As String
    Private m_OldSugg_Margin_NR As String
    Private m_OldDefault_Vendor_YN As String
    Private m_OldCase_Cost_NR As String

    ''' <summary>
    ''' Accepted baseline. AcceptChanges writes it and the Original* properties return it, so it
    ''' lags the current values until AcceptChanges is called again.
    ''' </summary>
    Private m_OrgPart_ID As System.Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgMin_Qty_NR As String
    Private m_OrgOrder_Qty_NR As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgOrder_YN As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgCost_NR As String
    Private m_OrgOrder_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgExtra_Cost_NR As String
    Private m_OrgFreight_Cost_NR As String
    Private m_OrgCost_Discount_NR As String
    Private m_OrgSugg_Price_NR As String
    Private m_OrgSugg_Margin_NR As String
    Private m_OrgDefault_Vendor_YN As String
    Private m_OrgCase_Cost_NR As String

    ' possible link up to collection
    Friend m_ParentList As LocalVendorPartNoCollection

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Parameterless constructor, run through LoadNew. GetClone uses it and then fills the new
    ''' object through the property setters.
    ''' </summary>
    Public Sub New()

        ' Runs before any field has a value, so a caller that uses this constructor sets the
        ' fields afterwards through the properties.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills every current field straight from the arguments and bypasses the setters, so no change
    ''' notification fires here and LoadNew is not called.
    ''' </summary>
    Public Sub New(ByVal nPart_ID As System.Nullable(Of Decimal), _
                   ByVal nVendorPartNo As String, _
                   ByVal nItem_ID As System.Nullable(Of Decimal), _
                   ByVal nVendor_ID As System.Nullable(Of Decimal), _
                   ByVal nMin_Qty_NR As String, _
                   ByVal nOrder_Qty_NR As String, _
                   ByVal nCreat_DT As System.Nullable(Of Date), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As System.Nullable(Of Date), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nOrder_YN As String, _
                   ByVal nVendor_Name_TX As String, _
                   ByVal nCost_NR As String, _
                   ByVal nOrder_Item_ID As System.Nullable(Of Decimal), _
                   ByVal nExtra_Cost_NR As String, _
                   ByVal nFreight_Cost_NR As String, _
                   ByVal nCost_Discount_NR As String, _
                   ByVal nSugg_Price_NR As String, _
                   ByVal nSugg_Margin_NR As String, _
                   ByVal nDefault_Vendor_YN As String, _
                   ByVal nCase_Cost_NR As String)

        ' Only the current fields are set. The snapshot and baseline stay empty until BeginEdit or
        ' AcceptChanges runs, so Original* properties return Nothing right after this constructor.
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
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Cost_NR = nCost_NR
        m_Order_Item_ID = nOrder_Item_ID
        m_Extra_Cost_NR = nExtra_Cost_NR
        m_Freight_Cost_NR = nFreight_Cost_NR
        m_Cost_Discount_NR = nCost_Discount_NR
        m_Sugg_Price_NR = nSugg_Price_NR
        m_Sugg_Margin_NR = nSugg_Margin_NR
        m_Default_Vendor_YN = nDefault_Vendor_YN
        m_Case_Cost_NR = nCase_Cost_NR

    End Sub
#End Region

#Region " Properties "

    ''' <summary>
    ''' Links the object to the collection that owns it, and CancelEdit uses this link to remove a
    ''' new object from that collection.
    ''' </summary>
    Public Property ParentList() As LocalVendorPartNoCollection
        Get
            ' Assigning to the property name sets the getter's return value, which is the stored
            ' list or Nothing when no list is linked.
            ParentList = m_ParentList
        End Get
        Set(ByVal value As LocalVendorPartNoCollection)
            ' The value must not be Nothing, because the next two lines read both connections from
            ' it.
            m_ParentList = value
            ' The object takes its connection and its local connection from its list, so every
            ' item in one list shares the list's connections.
            SetDBConn(value.DBConn)
            ' Runs after SetDBConn, so both connections come from the same collection that was
            ' just stored in m_ParentList.
            LocalSetDBConn(value.LocalDBConn)
        End Set
    End Property

#Region " Original Values "
    ''' <summary>
    ''' Makes the current values the new baseline, so that afterwards each Original* property equals
    ''' its current property. The edit snapshot is left as it was.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Copies field by field in declaration order. Nullable fields are structures and are
        ' copied by value, and strings are immutable, so later edits to the current fields never
        ' alter the baseline.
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
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgCost_NR = m_Cost_NR
        m_OrgOrder_Item_ID = m_Order_Item_ID
        m_OrgExtra_Cost_NR = m_Extra_Cost_NR
        m_OrgFreight_Cost_NR = m_Freight_Cost_NR
        m_OrgCost_Discount_NR = m_Cost_Discount_NR
        m_OrgSugg_Price_NR = m_Sugg_Price_NR
        m_OrgSugg_Margin_NR = m_Sugg_Margin_NR
        m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
        m_OrgCase_Cost_NR = m_Case_Cost_NR

        ' Runs after the baseline is written, so any base logic sees this object's accepted values
        ' already in place.
        MyBase.AcceptChanges()

    End Sub

#End Region

#Region " Edit Level Code"

    ''' <summary>
    ''' Starts an edit by saving the current values into the Old fields so that CancelEdit can
    ''' restore them.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Takes the snapshot only when no edit is open. A second BeginEdit before CancelEdit keeps
        ' the first snapshot, so a cancel goes back to the values from before the outermost
        ' BeginEdit.
        If Not m_Editing = True Then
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
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldCost_NR = m_Cost_NR
            m_OldOrder_Item_ID = m_Order_Item_ID
            m_OldExtra_Cost_NR = m_Extra_Cost_NR
            m_OldFreight_Cost_NR = m_Freight_Cost_NR
            m_OldCost_Discount_NR = m_Cost_Discount_NR
            m_OldSugg_Price_NR = m_Sugg_Price_NR
            m_OldSugg_Margin_NR = m_Sugg_Margin_NR
            m_OldDefault_Vendor_YN = m_Default_Vendor_YN
            m_OldCase_Cost_NR = m_Case_Cost_NR
        End If

        ' Set after the snapshot, and on every call, so repeated calls leave the flag on and the
        ' snapshot unchanged.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Undoes an edit by restoring the snapshot and closes the edit, and it also detaches a new
    ''' object from its list.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Restores only while an edit is open. Without an earlier BeginEdit the Old fields may be
        ' empty, and copying them would wipe the current values.
        If m_Editing Then
            ' Assigns fields directly instead of going through the setters, so no change
            ' notifications are raised for the restored values.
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
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Cost_NR = m_OldCost_NR
            m_Order_Item_ID = m_OldOrder_Item_ID
            m_Extra_Cost_NR = m_OldExtra_Cost_NR
            m_Freight_Cost_NR = m_OldFreight_Cost_NR
            m_Cost_Discount_NR = m_OldCost_Discount_NR
            m_Sugg_Price_NR = m_OldSugg_Price_NR
            m_Sugg_Margin_NR = m_OldSugg_Margin_NR
            m_Default_Vendor_YN = m_OldDefault_Vendor_YN
            m_Case_Cost_NR = m_OldCase_Cost_NR
        End If

        ' Runs whether or not an edit was open: a new object that is cancelled is removed from its
        ' parent list even without a BeginEdit.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then
                ' Removal is left to the collection's own Remove, and nothing is removed when the
                ' object has no parent list.
                m_ParentList.Remove(Me)
            End If
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region " Field Values "

    ''' <summary>
    ''' Nullable key field, which PkId also returns. The setter follows the same three-case rule as
    ''' the other nullable properties below.
    ''' </summary>
    Public Property Part_ID() As System.Nullable(Of Decimal)
        Get
            ' An empty field returns Nothing, which becomes an empty Nullable.
            If Not m_Part_ID.HasValue Then
                Return Nothing
            Else
                ' Wraps the same value in a new Nullable, so the result matches returning the
                ' field itself.
                Return New System.Nullable(Of Decimal)(m_Part_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Case one: a value arrives while the field is empty, so it is stored and a
            ' notification fires. The Exit Property calls keep a later case from running again.
            If value.HasValue And Not m_Part_ID.HasValue Then
                m_Part_ID = value
                MyBase.NotifyPropertyChanged("Part_ID")
                Exit Property
            End If
            ' Case two: the field had a value and the new one is empty, so the field is cleared
            ' and a notification fires.
            If m_Part_ID.HasValue And Not value.HasValue Then
                m_Part_ID = value
                MyBase.NotifyPropertyChanged("Part_ID")
                Exit Property
            End If
            ' Case three: both hold values and they differ. Decimal equality ignores scale, so
            ' setting 1.00 over a stored 1.0 counts as equal, nothing fires and the field keeps
            ' 1.0. Two empty values match no case and are ignored.
            If value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not value.Equals(m_Part_ID) Then
                m_Part_ID = value
                MyBase.NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text field with the string form of the change rule: Nothing and an empty string count as the
    ''' same, empty value, and the comparison is case-sensitive.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            ' Returns whatever was stored, which may be Nothing or an empty string depending on
            ' how the field was last cleared.
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)
            ' Case one: a non-empty value arrives while the field is Nothing or empty, so it is
            ' stored and a notification fires.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = value
                MyBase.NotifyPropertyChanged("VendorPartNo")
                Exit Property
            End If
            ' Case two: the field had text and the value is Nothing or empty. The value is stored
            ' as given, so the field becomes exactly Nothing or exactly an empty string.
            If Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(value) Then
                m_VendorPartNo = value
                MyBase.NotifyPropertyChanged("VendorPartNo")
                Exit Property
            End If
            ' Case three: both are non-empty and differ by String.Equals, which is ordinal, so
            ' "ab12" over "AB12" is a change. Setting "" over Nothing, or the reverse, matches no
            ' case and leaves the field as it was.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not value.Equals(m_VendorPartNo) Then
                m_VendorPartNo = value
                MyBase.NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable decimal with the same three-case setter as Part_ID. A new value is stored only when
    ''' it differs from the old one or when one side is empty.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
                Exit Property
            End If
            If m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
                Exit Property
            End If
            ' Compares values and not scale, so setting 7.0 over a stored 7 raises nothing.
            If value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable decimal with the same setter rule. Clearing it to an empty value notifies only when
    ''' it held a value before.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' A first value on an empty field always stores and notifies, even if that value is
            ' zero.
            If value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = value
                MyBase.NotifyPropertyChanged("Vendor_ID")
                Exit Property
            End If
            If m_Vendor_ID.HasValue And Not value.HasValue Then
                m_Vendor_ID = value
                MyBase.NotifyPropertyChanged("Vendor_ID")
                Exit Property
            End If
            If value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = value
                MyBase.NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field: the first non-empty value, a clear and a text change each notify once.
    ''' </summary>
    Public Property Min_Qty_NR() As String
        Get
            Return m_Min_Qty_NR
        End Get
        Set(ByVal value As String)
            ' Empty checks come first, so a Nothing field receiving "" stays Nothing and raises
            ' nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Min_Qty_NR) Then
                m_Min_Qty_NR = value
                MyBase.NotifyPropertyChanged("Min_Qty_NR")
                Exit Property
            End If
            ' Clearing from "10" to Nothing or "" stores the value and notifies.
            If Not String.IsNullOrEmpty(m_Min_Qty_NR) And String.IsNullOrEmpty(value) Then
                m_Min_Qty_NR = value
                MyBase.NotifyPropertyChanged("Min_Qty_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Min_Qty_NR) AndAlso Not value.Equals(m_Min_Qty_NR) Then
                m_Min_Qty_NR = value
                MyBase.NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the same setter rule as Min_Qty_NR.
    ''' </summary>
    Public Property Order_Qty_NR() As String
        Get
            Return m_Order_Qty_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Order_Qty_NR) Then
                m_Order_Qty_NR = value
                MyBase.NotifyPropertyChanged("Order_Qty_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Order_Qty_NR) And String.IsNullOrEmpty(value) Then
                m_Order_Qty_NR = value
                MyBase.NotifyPropertyChanged("Order_Qty_NR")
                Exit Property
            End If
            ' Compares text, so "12" over "012" is stored and raises a notification even though
            ' the digits mean the same number.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Order_Qty_NR) AndAlso Not value.Equals(m_Order_Qty_NR) Then
                m_Order_Qty_NR = value
                MyBase.NotifyPropertyChanged("Order_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable date with the three-case setter.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            If m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            ' DateTime equality compares ticks only, so a value that differs from the stored one
            ' only in Kind counts as equal and the stored Kind is kept.
            If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field following the shared rule of Nothing-equals-empty and case-sensitive
    ''' comparison.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Any non-empty value replaces an empty field, whatever the field held, Nothing or "".
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable date with the same rule as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            ' Clearing a stored date stores an empty Nullable and notifies, and clearing an empty
            ' one does nothing.
            If m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            ' Setting the same text again raises no notification, so repeated writes of one value
            ' are quiet.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule; it accepts any text, not only a fixed set of
    ''' values.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            ' Clearing "Y" to "" stores "" and notifies. A later "" leaves it unchanged and raises
            ' nothing.
            If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Order_YN) Then
                m_Order_YN = value
                MyBase.NotifyPropertyChanged("Order_YN")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Order_YN) And String.IsNullOrEmpty(value) Then
                m_Order_YN = value
                MyBase.NotifyPropertyChanged("Order_YN")
                Exit Property
            End If
            ' Case-sensitive, so "y" over "Y" is stored and notified.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Order_YN) AndAlso Not value.Equals(m_Order_YN) Then
                m_Order_YN = value
                MyBase.NotifyPropertyChanged("Order_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule, compared as text and not as a number.
    ''' </summary>
    Public Property Cost_NR() As String
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cost_NR) Then
                m_Cost_NR = value
                MyBase.NotifyPropertyChanged("Cost_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Cost_NR) And String.IsNullOrEmpty(value) Then
                m_Cost_NR = value
                MyBase.NotifyPropertyChanged("Cost_NR")
                Exit Property
            End If
            ' "2.50" over "2.5" differs as text, so it is stored and a notification fires.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cost_NR) AndAlso Not value.Equals(m_Cost_NR) Then
                m_Cost_NR = value
                MyBase.NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable decimal with the three-case setter used by the other ID properties.
    ''' </summary>
    Public Property Order_Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Order_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Order_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Order_Item_ID.HasValue Then
                m_Order_Item_ID = value
                MyBase.NotifyPropertyChanged("Order_Item_ID")
                Exit Property
            End If
            If m_Order_Item_ID.HasValue And Not value.HasValue Then
                m_Order_Item_ID = value
                MyBase.NotifyPropertyChanged("Order_Item_ID")
                Exit Property
            End If
            If value.HasValue AndAlso m_Order_Item_ID.HasValue AndAlso Not value.Equals(m_Order_Item_ID) Then
                m_Order_Item_ID = value
                MyBase.NotifyPropertyChanged("Order_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Extra_Cost_NR() As String
        Get
            Return m_Extra_Cost_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Extra_Cost_NR) Then
                m_Extra_Cost_NR = value
                MyBase.NotifyPropertyChanged("Extra_Cost_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Extra_Cost_NR) And String.IsNullOrEmpty(value) Then
                m_Extra_Cost_NR = value
                MyBase.NotifyPropertyChanged("Extra_Cost_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Extra_Cost_NR) AndAlso Not value.Equals(m_Extra_Cost_NR) Then
                m_Extra_Cost_NR = value
                MyBase.NotifyPropertyChanged("Extra_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Freight_Cost_NR() As String
        Get
            Return m_Freight_Cost_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Freight_Cost_NR) Then
                m_Freight_Cost_NR = value
                MyBase.NotifyPropertyChanged("Freight_Cost_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Freight_Cost_NR) And String.IsNullOrEmpty(value) Then
                m_Freight_Cost_NR = value
                MyBase.NotifyPropertyChanged("Freight_Cost_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Freight_Cost_NR) AndAlso Not value.Equals(m_Freight_Cost_NR) Then
                m_Freight_Cost_NR = value
                MyBase.NotifyPropertyChanged("Freight_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Cost_Discount_NR() As String
        Get
            Return m_Cost_Discount_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cost_Discount_NR) Then
                m_Cost_Discount_NR = value
                MyBase.NotifyPropertyChanged("Cost_Discount_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Cost_Discount_NR) And String.IsNullOrEmpty(value) Then
                m_Cost_Discount_NR = value
                MyBase.NotifyPropertyChanged("Cost_Discount_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cost_Discount_NR) AndAlso Not value.Equals(m_Cost_Discount_NR) Then
                m_Cost_Discount_NR = value
                MyBase.NotifyPropertyChanged("Cost_Discount_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Sugg_Price_NR() As String
        Get
            Return m_Sugg_Price_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sugg_Price_NR) Then
                m_Sugg_Price_NR = value
                MyBase.NotifyPropertyChanged("Sugg_Price_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Sugg_Price_NR) And String.IsNullOrEmpty(value) Then
                m_Sugg_Price_NR = value
                MyBase.NotifyPropertyChanged("Sugg_Price_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sugg_Price_NR) AndAlso Not value.Equals(m_Sugg_Price_NR) Then
                m_Sugg_Price_NR = value
                MyBase.NotifyPropertyChanged("Sugg_Price_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Sugg_Margin_NR() As String
        Get
            Return m_Sugg_Margin_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sugg_Margin_NR) Then
                m_Sugg_Margin_NR = value
                MyBase.NotifyPropertyChanged("Sugg_Margin_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Sugg_Margin_NR) And String.IsNullOrEmpty(value) Then
                m_Sugg_Margin_NR = value
                MyBase.NotifyPropertyChanged("Sugg_Margin_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sugg_Margin_NR) AndAlso Not value.Equals(m_Sugg_Margin_NR) Then
                m_Sugg_Margin_NR = value
                MyBase.NotifyPropertyChanged("Sugg_Margin_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule.
    ''' </summary>
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = value
                MyBase.NotifyPropertyChanged("Default_Vendor_YN")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Default_Vendor_YN) And String.IsNullOrEmpty(value) Then
                m_Default_Vendor_YN = value
                MyBase.NotifyPropertyChanged("Default_Vendor_YN")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso Not value.Equals(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = value
                MyBase.NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String field with the shared change rule. It is the last of the twenty-two fields copied by
    ''' AcceptChanges, BeginEdit, CancelEdit and GetClone.
    ''' </summary>
    Public Property Case_Cost_NR() As String
        Get
            Return m_Case_Cost_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Case_Cost_NR) Then
                m_Case_Cost_NR = value
                MyBase.NotifyPropertyChanged("Case_Cost_NR")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Case_Cost_NR) And String.IsNullOrEmpty(value) Then
                m_Case_Cost_NR = value
                MyBase.NotifyPropertyChanged("Case_Cost_NR")
                Exit Property
            End If
            ' Stores only a real text change between two non-empty values. Equal or both-empty
            ' values leave the field untouched.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Case_Cost_NR) AndAlso Not value.Equals(m_Case_Cost_NR) Then
                m_Case_Cost_NR = value
                MyBase.NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set
    End Property

#End Region

#Region " Original Value Properties "

    ''' <summary>
    ''' Baseline value from the last AcceptChanges, returned as stored. Comparing it with Part_ID
    ''' shows whether the key changed since then.
    ''' </summary>
    Public ReadOnly Property OriginalPart_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPart_ID
        End Get
    End Property

    ''' <summary>
    ''' Returns the baseline text exactly as AcceptChanges copied it, Nothing or empty included.
    ''' </summary>
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Qty_NR() As String
        Get
            Return m_OrgMin_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_Qty_NR() As String
        Get
            Return m_OrgOrder_Qty_NR
        End Get
    End Property

    ''' <summary>
    ''' Nullable baseline date, which is an empty Nullable before the first AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_YN() As String
        Get
            Return m_OrgOrder_YN
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As String
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    ''' <summary>
    ''' Returns the baseline field directly, with no wrapping like the current-value getters use.
    ''' </summary>
    Public ReadOnly Property OriginalOrder_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalExtra_Cost_NR() As String
        Get
            Return m_OrgExtra_Cost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalFreight_Cost_NR() As String
        Get
            Return m_OrgFreight_Cost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCost_Discount_NR() As String
        Get
            Return m_OrgCost_Discount_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSugg_Price_NR() As String
        Get
            Return m_OrgSugg_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSugg_Margin_NR() As String
        Get
            Return m_OrgSugg_Margin_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return m_OrgDefault_Vendor_YN
        End Get
    End Property

    ''' <summary>
    ''' Last of the read-only baseline properties, each of which mirrors one Org field.
    ''' </summary>
    Public ReadOnly Property OriginalCase_Cost_NR() As String
        Get
            Return m_OrgCase_Cost_NR
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Key exposed to the base class and its callers.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxing an empty Nullable gives Nothing, so an object without a Part_ID reports a
            ' Nothing key and not a boxed empty value.
            Return Part_ID
        End Get
    End Property

    ''' <summary>
    ''' Copies the twenty-two current values into a new object. The edit snapshot, the baseline, the
    ''' parent list and its connections are not copied.
    ''' </summary>
    Public Function GetClone() As LocalVendorPartNo
        ' Goes through each setter on the fresh object, so every value that differs from what the
        ' parameterless constructor left raises a notification there. A source field that is
        ' Nothing or "" is skipped when the clone's field is also empty, so that field keeps the
        ' clone's own value.
        Return New LocalVendorPartNo() With {.Part_ID = Part_ID, .VendorPartNo = Me.VendorPartNo, .Item_ID = Item_ID, .Vendor_ID = Vendor_ID, .Min_Qty_NR = Min_Qty_NR, .Order_Qty_NR = Order_Qty_NR, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Order_YN = Order_YN, .Vendor_Name_TX = Vendor_Name_TX, .Cost_NR = Cost_NR, .Order_Item_ID = Order_Item_ID, .Extra_Cost_NR = Extra_Cost_NR, .Freight_Cost_NR = Freight_Cost_NR, .Cost_Discount_NR = Cost_Discount_NR, .Sugg_Price_NR = Sugg_Price_NR, .Sugg_Margin_NR = Sugg_Margin_NR, .Default_Vendor_YN = Default_Vendor_YN, .Case_Cost_NR = Case_Cost_NR}
    End Function

#End Region

End Class
