' Holds one vendor part number record as an editable business object that can be filled from a
' dtoHQVendorPartNo and turned back into one. Each of its 25 data columns is kept in three copies.
' The current value sits behind the public properties. An Old snapshot is taken by BeginEdit and
' restored by CancelEdit. An Org baseline is written by AcceptChanges and read through the
' Original properties. LoadDataFromDto pushes dto values through the property setters, which
' notify only on a real change, and by default then accepts them; GetDto builds a fresh dto from
' the current values and marks it as inserted or changed. GetClone copies the current values into
' a new object under a new DtoGUID, and ParentList links the record to the collection that
' CancelEdit removes a new record from.
Imports GalriVik
Imports PosCommon

''' <summary>
''' The edit and new-object flags, NotifyPropertyChanged, StartDataLoad, EndDataLoad, the child dto
''' calls and the IsInserted, HasChanges and IsDeleted flags used below are not declared in this
''' class, so their behaviour comes from BaseBizDataObject or the imported namespaces.
''' </summary>
Public Class HQVendorPartNo
	Inherits BaseBizDataObject

    ''' <summary>
    ''' Links this object to the dto it was loaded from or will be sent as; LoadDataFromDto and
    ''' GetDto copy it both ways, while GetClone gives the copy a fresh value instead.
    ''' </summary>
    Private m_DtoGUID As System.Guid
	''' <summary>
	''' Holds whichever dto was last passed to LoadDataFromDto or built by GetDto; each GetDto call
	''' overwrites it with a new instance.
	''' </summary>
	Private m_Dto As dtoHQVendorPartNo
    
    ''' <summary>
    ''' Current values: the property setters write these only when the value really changes. The
    ''' argument constructor and CancelEdit assign them directly, so those writes raise no
    ''' property-change notification.
    ''' </summary>
    Private m_Part_ID As Nullable(Of Decimal)
    Private m_VendorPartNo As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Min_Qty_NR As Nullable(Of Decimal)
    Private m_Order_Qty_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Order_YN As String
    Private m_Vendor_Name_TX As String
    Private m_Vendor_PO_Description_TX As String
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Order_Item_ID As Nullable(Of Decimal)
    Private m_Extra_Cost_NR As Nullable(Of Decimal)
    Private m_Freight_Cost_NR As Nullable(Of Decimal)
    Private m_Cost_Discount_NR As Nullable(Of Decimal)
    Private m_Sugg_Price_NR As Nullable(Of Decimal)
    Private m_Sugg_Margin_NR As Nullable(Of Decimal)
    Private m_Default_Vendor_YN As String
    Private m_Case_Cost_NR As Nullable(Of Decimal)
    Private m_Vendor_Unit_TX As String
    Private m_Store_Catalog_ID As Nullable(Of Decimal)
    
    ''' <summary>
    ''' Edit snapshot: BeginEdit fills these only when no edit is open, and only CancelEdit reads
    ''' them back, so they go stale once an edit ends.
    ''' </summary>
    Private m_OldPart_ID As Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldMin_Qty_NR As Nullable(Of Decimal)
    Private m_OldOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldOrder_YN As String
    Private m_OldVendor_Name_TX As String
    Private m_OldVendor_PO_Description_TX As String
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldOrder_Item_ID As Nullable(Of Decimal)
    Private m_OldExtra_Cost_NR As Nullable(Of Decimal)
    Private m_OldFreight_Cost_NR As Nullable(Of Decimal)
    Private m_OldCost_Discount_NR As Nullable(Of Decimal)
    Private m_OldSugg_Price_NR As Nullable(Of Decimal)
    Private m_OldSugg_Margin_NR As Nullable(Of Decimal)
    Private m_OldDefault_Vendor_YN As String
    Private m_OldCase_Cost_NR As Nullable(Of Decimal)
    Private m_OldVendor_Unit_TX As String
    Private m_OldStore_Catalog_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted baseline: AcceptChanges is the only writer and the Original properties the only
    ''' readers, so every one of these stays Nothing until the first AcceptChanges call.
    ''' </summary>
    Private m_OrgPart_ID As Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgMin_Qty_NR As Nullable(Of Decimal)
    Private m_OrgOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgOrder_YN As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgVendor_PO_Description_TX As String
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgOrder_Item_ID As Nullable(Of Decimal)
    Private m_OrgExtra_Cost_NR As Nullable(Of Decimal)
    Private m_OrgFreight_Cost_NR As Nullable(Of Decimal)
    Private m_OrgCost_Discount_NR As Nullable(Of Decimal)
    Private m_OrgSugg_Price_NR As Nullable(Of Decimal)
    Private m_OrgSugg_Margin_NR As Nullable(Of Decimal)
    Private m_OrgDefault_Vendor_YN As String
    Private m_OrgCase_Cost_NR As Nullable(Of Decimal)
    Private m_OrgVendor_Unit_TX As String
    Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)

	''' <summary>
	''' Being Friend, this field can also be set by other code in the same assembly without going
	''' through the ParentList property; CancelEdit reads it through the property to remove a new
	''' record.
	''' </summary>
	Friend m_ParentList As HQVendorPartNoCollection

    ''' <summary>
    ''' Leaves all field initialisation to LoadNew; no data column is assigned in this constructor
    ''' itself.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        LoadNew()
    End Sub
    
    ''' <summary>
    ''' Assigns every column straight to its field, so no change notification is raised and LoadNew
    ''' is not called. AcceptChanges is not called either, so the Original properties return Nothing
    ''' and no edit snapshot exists until the caller accepts or begins an edit.
    ''' </summary>
    Public Sub New(ByVal nPart_ID As Nullable(Of Decimal), ByVal nVendorPartNo As String, ByVal nItem_ID As Nullable(Of Decimal), ByVal nVendor_ID As Nullable(Of Decimal), ByVal nMin_Qty_NR As Nullable(Of Decimal), ByVal nOrder_Qty_NR As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nOrder_YN As String, ByVal nVendor_Name_TX As String, ByVal nVendor_PO_Description_TX As String, ByVal nCost_NR As Nullable(Of Decimal), ByVal nOrder_Item_ID As Nullable(Of Decimal), ByVal nExtra_Cost_NR As Nullable(Of Decimal), ByVal nFreight_Cost_NR As Nullable(Of Decimal), ByVal nCost_Discount_NR As Nullable(Of Decimal), ByVal nSugg_Price_NR As Nullable(Of Decimal), ByVal nSugg_Margin_NR As Nullable(Of Decimal), ByVal nDefault_Vendor_YN As String, ByVal nCase_Cost_NR As Nullable(Of Decimal), ByVal nVendor_Unit_TX As String, ByVal nStore_Catalog_ID As Nullable(Of Decimal))
        MyBase.New()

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
        m_Vendor_PO_Description_TX = nVendor_PO_Description_TX
        m_Cost_NR = nCost_NR
        m_Order_Item_ID = nOrder_Item_ID
        m_Extra_Cost_NR = nExtra_Cost_NR
        m_Freight_Cost_NR = nFreight_Cost_NR
        m_Cost_Discount_NR = nCost_Discount_NR
        m_Sugg_Price_NR = nSugg_Price_NR
        m_Sugg_Margin_NR = nSugg_Margin_NR
        m_Default_Vendor_YN = nDefault_Vendor_YN
        m_Case_Cost_NR = nCase_Cost_NR
        m_Vendor_Unit_TX = nVendor_Unit_TX
        m_Store_Catalog_ID = nStore_Catalog_ID
    End Sub

Public Property ParentList() As HQVendorPartNoCollection
Get
ParentList = m_ParentList
End Get

Set(ByVal Value As HQVendorPartNoCollection)
m_ParentList = Value
End Set
End Property

    ''' <summary>
    ''' Makes the current values the new baseline before the base class does its own accept work.
    ''' The Old snapshot is left alone, so within an open edit the baseline and the cancel point can
    ''' differ. Example: BeginEdit with Cost_NR 5, set it to 7, AcceptChanges gives OriginalCost_NR
    ''' 7, then CancelEdit puts Cost_NR back to 5 while OriginalCost_NR stays 7.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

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
        m_OrgVendor_PO_Description_TX = m_Vendor_PO_Description_TX
        m_OrgCost_NR = m_Cost_NR
        m_OrgOrder_Item_ID = m_Order_Item_ID
        m_OrgExtra_Cost_NR = m_Extra_Cost_NR
        m_OrgFreight_Cost_NR = m_Freight_Cost_NR
        m_OrgCost_Discount_NR = m_Cost_Discount_NR
        m_OrgSugg_Price_NR = m_Sugg_Price_NR
        m_OrgSugg_Margin_NR = m_Sugg_Margin_NR
        m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
        m_OrgCase_Cost_NR = m_Case_Cost_NR
        m_OrgVendor_Unit_TX = m_Vendor_Unit_TX
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard keeps the first snapshot when BeginEdit is called again during an open edit.
    ''' Example: Cost_NR is 5, BeginEdit, set 7, BeginEdit again: the snapshot still holds 5, so a
    ''' later CancelEdit returns to 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Start an edit operation on this record.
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
			m_OldVendor_Name_TX = m_Vendor_Name_TX
			m_OldVendor_PO_Description_TX = m_Vendor_PO_Description_TX
			m_OldCost_NR = m_Cost_NR
			m_OldOrder_Item_ID = m_Order_Item_ID
			m_OldExtra_Cost_NR = m_Extra_Cost_NR
			m_OldFreight_Cost_NR = m_Freight_Cost_NR
			m_OldCost_Discount_NR = m_Cost_Discount_NR
			m_OldSugg_Price_NR = m_Sugg_Price_NR
			m_OldSugg_Margin_NR = m_Sugg_Margin_NR
			m_OldDefault_Vendor_YN = m_Default_Vendor_YN
			m_OldCase_Cost_NR = m_Case_Cost_NR
			m_OldVendor_Unit_TX = m_Vendor_Unit_TX
			m_OldStore_Catalog_ID = m_Store_Catalog_ID
        End If
        ' Set whether or not a snapshot was taken, so repeated calls simply keep the edit open.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restoring only happens while an edit is open; the fields are written directly, so listeners
    ''' get no PropertyChanged for the values put back and must refresh by other means.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Cancel the current edit operation.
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
			m_Vendor_Name_TX = m_OldVendor_Name_TX
			m_Vendor_PO_Description_TX = m_OldVendor_PO_Description_TX
			m_Cost_NR = m_OldCost_NR
			m_Order_Item_ID = m_OldOrder_Item_ID
			m_Extra_Cost_NR = m_OldExtra_Cost_NR
			m_Freight_Cost_NR = m_OldFreight_Cost_NR
			m_Cost_Discount_NR = m_OldCost_Discount_NR
			m_Sugg_Price_NR = m_OldSugg_Price_NR
			m_Sugg_Margin_NR = m_OldSugg_Margin_NR
			m_Default_Vendor_YN = m_OldDefault_Vendor_YN
			m_Case_Cost_NR = m_OldCase_Cost_NR
			m_Vendor_Unit_TX = m_OldVendor_Unit_TX
			m_Store_Catalog_ID = m_OldStore_Catalog_ID
		End If

        ' This check does not depend on the edit flag, so calling CancelEdit on a new object with
        ' a parent list removes it even when no edit was open; the object's own ParentList
        ' reference is not cleared here.
        If m_NewObject And Me.ParentList IsNot Nothing Then ' Object was added during a current edit sequence. Remove it from the parent collection since the edit is cancelled.
            Me.ParentList.Remove(Me)
        End If
        ' Cleared unconditionally, so the next BeginEdit takes a fresh snapshot of whatever values
        ' are current then.
        m_Editing = False
    End Sub

	Public Property DtoGUID() As System.Guid
		Get
			DtoGUID = m_DtoGUID
		End Get
		Set(ByVal Value As System.Guid)
			m_DtoGUID = Value
		End Set
	End Property


    ''' <summary>
    ''' This column also serves as the record key through PkId.
    ''' </summary>
    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            ' Gives back an empty nullable when no value is held and otherwise a nullable carrying
            ' the same decimal.
            Part_ID = If(m_Part_ID.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Part_ID.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches cover empty to value, value to empty and value to a different
            ' value; empty to empty and equal values fall through with no write and no
            ' notification. Decimal equality ignores scale, so with 2.50 stored, setting 2.5
            ' counts as equal and the field keeps 2.50.
            If (Value.HasValue = True) And (m_Part_ID.HasValue = False) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf (m_Part_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf Value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not Value.Equals(m_Part_ID) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Supplier part number text, kept exactly as set with no trimming or case change.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            VendorPartNo = m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same value here. Example: with Nothing
            ' stored, setting "" matches no branch and the field stays Nothing; with "" stored,
            ' setting Nothing leaves "". Non-empty values compare with ordinal, case-sensitive
            ' String.Equals, so "ab12" to "AB12" is stored and notified.
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_VendorPartNo) = True) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (String.IsNullOrEmpty(m_VendorPartNo) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_VendorPartNo)) AndAlso (Not Value.Equals(m_VendorPartNo)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Item_ID = If(m_Item_ID.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Item_ID.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Item_ID.HasValue = False) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Vendor_ID = If(m_Vendor_ID.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Vendor_ID.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Same pattern as Part_ID: the foreign key is stored as given, with no lookup or range
            ' check before the write.
            If (Value.HasValue = True) And (m_Vendor_ID.HasValue = False) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (m_Vendor_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    Public Property Min_Qty_NR() As Nullable(Of Decimal)
        Get
            Min_Qty_NR = If(m_Min_Qty_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Min_Qty_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Min_Qty_NR.HasValue = False) Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf (m_Min_Qty_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Min_Qty_NR.HasValue AndAlso Not Value.Equals(m_Min_Qty_NR) Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    Public Property Order_Qty_NR() As Nullable(Of Decimal)
        Get
            Order_Qty_NR = If(m_Order_Qty_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Order_Qty_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' A quantity of 0 is a value, so going from Nothing to 0 takes the first branch and
            ' notifies, while 0 to 0.0 compares equal and is ignored.
            If (Value.HasValue = True) And (m_Order_Qty_NR.HasValue = False) Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf (m_Order_Qty_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Order_Qty_NR.HasValue AndAlso Not Value.Equals(m_Order_Qty_NR) Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Creat_DT = If(m_Creat_DT.HasValue = False, New Nullable(Of DateTime), New Nullable(Of DateTime)(m_Creat_DT.Value))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Nullable DateTime equality compares ticks only, so setting the same instant with a
            ' different DateTimeKind counts as equal and the stored Kind is kept.
            If (Value.HasValue = True) And (m_Creat_DT.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue = True) And (Value.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Creat_BY = m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Creat_BY) = True) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (String.IsNullOrEmpty(m_Creat_BY) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Mod_DT = If(m_Mod_DT.HasValue = False, New Nullable(Of DateTime), New Nullable(Of DateTime)(m_Mod_DT.Value))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue = True) And (m_Mod_DT.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue = True) And (Value.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Mod_BY = m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' A string of spaces is not empty to String.IsNullOrEmpty, so " " over Nothing is
            ' stored and notified like any other text.
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Mod_BY) = True) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (String.IsNullOrEmpty(m_Mod_BY) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' No Y/N check is made: any non-empty text is accepted, and "y" replacing "Y" is a
            ' change because the comparison is case-sensitive.
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Activ_YN) = True) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (String.IsNullOrEmpty(m_Activ_YN) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Order_YN() As String
        Get
            Order_YN = m_Order_YN
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Order_YN) = True) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf (String.IsNullOrEmpty(m_Order_YN) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Order_YN)) AndAlso (Not Value.Equals(m_Order_YN)) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            End If
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Vendor_Name_TX = m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Vendor_Name_TX) = True) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (String.IsNullOrEmpty(m_Vendor_Name_TX) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Vendor_Name_TX)) AndAlso (Not Value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    Public Property Vendor_PO_Description_TX() As String
        Get
            Vendor_PO_Description_TX = m_Vendor_PO_Description_TX
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Vendor_PO_Description_TX) = True) Then
                m_Vendor_PO_Description_TX = Value
                NotifyPropertyChanged("Vendor_PO_Description_TX")
            ElseIf (String.IsNullOrEmpty(m_Vendor_PO_Description_TX) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Vendor_PO_Description_TX = Value
                NotifyPropertyChanged("Vendor_PO_Description_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Vendor_PO_Description_TX)) AndAlso (Not Value.Equals(m_Vendor_PO_Description_TX)) Then
                m_Vendor_PO_Description_TX = Value
                NotifyPropertyChanged("Vendor_PO_Description_TX")
            End If
        End Set
    End Property

    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Cost_NR = If(m_Cost_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Cost_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Negative and zero costs pass through unchanged; this setter validates nothing and
            ' only decides whether to write and notify.
            If (Value.HasValue = True) And (m_Cost_NR.HasValue = False) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (m_Cost_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not Value.Equals(m_Cost_NR) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    Public Property Order_Item_ID() As Nullable(Of Decimal)
        Get
            Order_Item_ID = If(m_Order_Item_ID.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Order_Item_ID.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Order_Item_ID.HasValue = False) Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf (m_Order_Item_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf Value.HasValue AndAlso m_Order_Item_ID.HasValue AndAlso Not Value.Equals(m_Order_Item_ID) Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            End If
        End Set
    End Property

    Public Property Extra_Cost_NR() As Nullable(Of Decimal)
        Get
            Extra_Cost_NR = If(m_Extra_Cost_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Extra_Cost_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Extra_Cost_NR.HasValue = False) Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf (m_Extra_Cost_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf Value.HasValue AndAlso m_Extra_Cost_NR.HasValue AndAlso Not Value.Equals(m_Extra_Cost_NR) Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            End If
        End Set
    End Property

    Public Property Freight_Cost_NR() As Nullable(Of Decimal)
        Get
            Freight_Cost_NR = If(m_Freight_Cost_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Freight_Cost_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Freight_Cost_NR.HasValue = False) Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf (m_Freight_Cost_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf Value.HasValue AndAlso m_Freight_Cost_NR.HasValue AndAlso Not Value.Equals(m_Freight_Cost_NR) Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            End If
        End Set
    End Property

    Public Property Cost_Discount_NR() As Nullable(Of Decimal)
        Get
            Cost_Discount_NR = If(m_Cost_Discount_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Cost_Discount_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Like the other cost columns, the discount is stored as given, with no link to
            ' Cost_NR; changing one does not notify for the other.
            If (Value.HasValue = True) And (m_Cost_Discount_NR.HasValue = False) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf (m_Cost_Discount_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf Value.HasValue AndAlso m_Cost_Discount_NR.HasValue AndAlso Not Value.Equals(m_Cost_Discount_NR) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            End If
        End Set
    End Property

    Public Property Sugg_Price_NR() As Nullable(Of Decimal)
        Get
            Sugg_Price_NR = If(m_Sugg_Price_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Sugg_Price_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Sugg_Price_NR.HasValue = False) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf (m_Sugg_Price_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf Value.HasValue AndAlso m_Sugg_Price_NR.HasValue AndAlso Not Value.Equals(m_Sugg_Price_NR) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            End If
        End Set
    End Property

    Public Property Sugg_Margin_NR() As Nullable(Of Decimal)
        Get
            Sugg_Margin_NR = If(m_Sugg_Margin_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Sugg_Margin_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Sugg_Margin_NR.HasValue = False) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf (m_Sugg_Margin_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf Value.HasValue AndAlso m_Sugg_Margin_NR.HasValue AndAlso Not Value.Equals(m_Sugg_Margin_NR) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            End If
        End Set
    End Property

    Public Property Default_Vendor_YN() As String
        Get
            Default_Vendor_YN = m_Default_Vendor_YN
        End Get
        Set(ByVal Value As String)
            ' Setting this flag touches only this record; nothing here reads or updates other
            ' records in the parent list.
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Default_Vendor_YN) = True) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf (String.IsNullOrEmpty(m_Default_Vendor_YN) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Default_Vendor_YN)) AndAlso (Not Value.Equals(m_Default_Vendor_YN)) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property

    Public Property Case_Cost_NR() As Nullable(Of Decimal)
        Get
            Case_Cost_NR = If(m_Case_Cost_NR.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Case_Cost_NR.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Case_Cost_NR.HasValue = False) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf (m_Case_Cost_NR.HasValue = True) And (Value.HasValue = False) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf Value.HasValue AndAlso m_Case_Cost_NR.HasValue AndAlso Not Value.Equals(m_Case_Cost_NR) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set
    End Property

    Public Property Vendor_Unit_TX() As String
        Get
            Vendor_Unit_TX = m_Vendor_Unit_TX
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False) And (String.IsNullOrEmpty(m_Vendor_Unit_TX) = True) Then
                m_Vendor_Unit_TX = Value
                NotifyPropertyChanged("Vendor_Unit_TX")
            ElseIf (String.IsNullOrEmpty(m_Vendor_Unit_TX) = False) And (String.IsNullOrEmpty(Value) = True) Then
                m_Vendor_Unit_TX = Value
                NotifyPropertyChanged("Vendor_Unit_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Vendor_Unit_TX)) AndAlso (Not Value.Equals(m_Vendor_Unit_TX)) Then
                m_Vendor_Unit_TX = Value
                NotifyPropertyChanged("Vendor_Unit_TX")
            End If
        End Set
    End Property

    Public Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            Store_Catalog_ID = If(m_Store_Catalog_ID.HasValue = False, New Nullable(Of Decimal), New Nullable(Of Decimal)(m_Store_Catalog_ID.Value))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The name passed to NotifyPropertyChanged is a literal that matches the property
            ' name, so renaming a property here means updating that string too or bound listeners
            ' stop hearing about it.
            If (Value.HasValue = True) And (m_Store_Catalog_ID.HasValue = False) Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf (m_Store_Catalog_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Value.HasValue AndAlso m_Store_Catalog_ID.HasValue AndAlso Not Value.Equals(m_Store_Catalog_ID) Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property

	''' <summary>
	''' Original values reflect only the last AcceptChanges; BeginEdit, CancelEdit and setter calls
	''' never change them.
	''' </summary>
	Public ReadOnly Property OriginalPart_ID() As Nullable(Of Decimal)
		Get
	        OriginalPart_ID = m_OrgPart_ID
		End Get
	End Property	

	Public ReadOnly Property OriginalVendorPartNo() As String
		Get
	        OriginalVendorPartNo = m_OrgVendorPartNo
		End Get
	End Property	

	Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
		Get
	        OriginalItem_ID = m_OrgItem_ID
		End Get
	End Property	

	Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
		Get
	        OriginalVendor_ID = m_OrgVendor_ID
		End Get
	End Property	

	Public ReadOnly Property OriginalMin_Qty_NR() As Nullable(Of Decimal)
		Get
	        OriginalMin_Qty_NR = m_OrgMin_Qty_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalOrder_Qty_NR() As Nullable(Of Decimal)
		Get
	        OriginalOrder_Qty_NR = m_OrgOrder_Qty_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
		Get
	        OriginalCreat_DT = m_OrgCreat_DT
		End Get
	End Property	

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
	        OriginalCreat_BY = m_OrgCreat_BY
		End Get
	End Property	

	Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
		Get
	        OriginalMod_DT = m_OrgMod_DT
		End Get
	End Property	

	Public ReadOnly Property OriginalMod_BY() As String
		Get
	        OriginalMod_BY = m_OrgMod_BY
		End Get
	End Property	

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
	        OriginalActiv_YN = m_OrgActiv_YN
		End Get
	End Property	

	Public ReadOnly Property OriginalOrder_YN() As String
		Get
	        OriginalOrder_YN = m_OrgOrder_YN
		End Get
	End Property	

	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
	        OriginalVendor_Name_TX = m_OrgVendor_Name_TX
		End Get
	End Property	

	Public ReadOnly Property OriginalVendor_PO_Description_TX() As String
		Get
	        OriginalVendor_PO_Description_TX = m_OrgVendor_PO_Description_TX
		End Get
	End Property	

	Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
		Get
	        OriginalCost_NR = m_OrgCost_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalOrder_Item_ID() As Nullable(Of Decimal)
		Get
	        OriginalOrder_Item_ID = m_OrgOrder_Item_ID
		End Get
	End Property	

	Public ReadOnly Property OriginalExtra_Cost_NR() As Nullable(Of Decimal)
		Get
	        OriginalExtra_Cost_NR = m_OrgExtra_Cost_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalFreight_Cost_NR() As Nullable(Of Decimal)
		Get
	        OriginalFreight_Cost_NR = m_OrgFreight_Cost_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalCost_Discount_NR() As Nullable(Of Decimal)
		Get
	        OriginalCost_Discount_NR = m_OrgCost_Discount_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalSugg_Price_NR() As Nullable(Of Decimal)
		Get
	        OriginalSugg_Price_NR = m_OrgSugg_Price_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalSugg_Margin_NR() As Nullable(Of Decimal)
		Get
	        OriginalSugg_Margin_NR = m_OrgSugg_Margin_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalDefault_Vendor_YN() As String
		Get
	        OriginalDefault_Vendor_YN = m_OrgDefault_Vendor_YN
		End Get
	End Property	

	Public ReadOnly Property OriginalCase_Cost_NR() As Nullable(Of Decimal)
		Get
	        OriginalCase_Cost_NR = m_OrgCase_Cost_NR
		End Get
	End Property	

	Public ReadOnly Property OriginalVendor_Unit_TX() As String
		Get
	        OriginalVendor_Unit_TX = m_OrgVendor_Unit_TX
		End Get
	End Property	

	Public ReadOnly Property OriginalStore_Catalog_ID() As Nullable(Of Decimal)
		Get
	        OriginalStore_Catalog_ID = m_OrgStore_Catalog_ID
		End Get
	End Property	

	''' <summary>
	''' Boxing Part_ID yields Nothing when it holds no value and a boxed Decimal otherwise, so
	''' callers comparing keys must handle a Nothing key for records not yet numbered.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
            PkId = Me.Part_ID()
        End Get
	End Property
	
	''' <summary>
	''' Loads and then accepts, so the loaded values become the Original baseline.
	''' </summary>
	Public Sub LoadDataFromDto(dto as dtoHQVendorPartNo)
		LoadDataFromDto(dto,true)
	End Sub

	''' <summary>
	''' Property setters are used rather than direct field writes, so each column raises its change
	''' notification between StartDataLoad and EndDataLoad.
	''' </summary>
	Public Sub LoadDataFromDto(dto as dtoHQVendorPartNo, Accept As Boolean)
		' StartDataLoad runs before anything is read from dto, so a Nothing dto throws at the
		' DtoGUID read after StartDataLoad and before EndDataLoad, as does any exception from a
		' setter.
		StartDataLoad()
		m_Dto = dto
		
        Me.DtoGUID = dto.DtoGUID
		' The delete flag is copied before the column values, in the same pass.
		Me.IsDeleted = dto.IsDeleted
        ' Because loading goes through the setters, the Nothing-versus-empty rule applies: a dto
        ' holding "" for a text column that is Nothing here leaves it Nothing, so the object can
        ' differ from the dto in that way.
        Me.Part_ID = dto.Part_ID
        Me.VendorPartNo = dto.VendorPartNo
        Me.Item_ID = dto.Item_ID
        Me.Vendor_ID = dto.Vendor_ID
        Me.Min_Qty_NR = dto.Min_Qty_NR
        Me.Order_Qty_NR = dto.Order_Qty_NR
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Order_YN = dto.Order_YN
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Vendor_PO_Description_TX = dto.Vendor_PO_Description_TX
        Me.Cost_NR = dto.Cost_NR
        Me.Order_Item_ID = dto.Order_Item_ID
        Me.Extra_Cost_NR = dto.Extra_Cost_NR
        Me.Freight_Cost_NR = dto.Freight_Cost_NR
        Me.Cost_Discount_NR = dto.Cost_Discount_NR
        Me.Sugg_Price_NR = dto.Sugg_Price_NR
        Me.Sugg_Margin_NR = dto.Sugg_Margin_NR
        Me.Default_Vendor_YN = dto.Default_Vendor_YN
        Me.Case_Cost_NR = dto.Case_Cost_NR
        Me.Vendor_Unit_TX = dto.Vendor_Unit_TX
        Me.Store_Catalog_ID = dto.Store_Catalog_ID

		EndDataLoad()

		' With Accept False the Original properties keep whatever baseline was set before, so the
		' freshly loaded values sit against that older baseline.
		If Accept Then
			AcceptChanges()
		End If

		' Child dto loading runs last, after the data-load bracket has closed and any accept has
		' happened.
		LoadDataInChildDtos()

	End Sub
	
	''' <summary>
	''' Builds a dto from the current values, not the Original ones, together with the insert,
	''' change and delete flags.
	''' </summary>
	Public Function GetDto() As dtoHQVendorPartNo
		
		' A new dto is created on every call and replaces m_Dto, so two calls return two distinct
		' objects and changes to an earlier one do not reach this object.
		m_Dto  = new dtoHQVendorPartNo
		
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' Insert takes precedence: an inserted record gets IsInserted True and HasChanges is left
		' at the dto's default; a record neither inserted nor changed leaves both flags at their
		' defaults.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If			
		End If

		m_Dto.Part_ID = Me.Part_ID
		m_Dto.VendorPartNo = Me.VendorPartNo
		m_Dto.Item_ID = Me.Item_ID
		m_Dto.Vendor_ID = Me.Vendor_ID
		m_Dto.Min_Qty_NR = Me.Min_Qty_NR
		m_Dto.Order_Qty_NR = Me.Order_Qty_NR
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Order_YN = Me.Order_YN
		m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
		m_Dto.Vendor_PO_Description_TX = Me.Vendor_PO_Description_TX
		m_Dto.Cost_NR = Me.Cost_NR
		m_Dto.Order_Item_ID = Me.Order_Item_ID
		m_Dto.Extra_Cost_NR = Me.Extra_Cost_NR
		m_Dto.Freight_Cost_NR = Me.Freight_Cost_NR
		m_Dto.Cost_Discount_NR = Me.Cost_Discount_NR
		m_Dto.Sugg_Price_NR = Me.Sugg_Price_NR
		m_Dto.Sugg_Margin_NR = Me.Sugg_Margin_NR
		m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN
		m_Dto.Case_Cost_NR = Me.Case_Cost_NR
		m_Dto.Vendor_Unit_TX = Me.Vendor_Unit_TX
		m_Dto.Store_Catalog_ID = Me.Store_Catalog_ID

		' Runs only once m_Dto holds the new instance with all columns filled, so it works on the
		' dto this call returns.
		GetChildDtos()

		GetDto = m_Dto

	End Function

    ''' <summary>
    ''' Copies the 25 data columns into a new object through its setters, so the clone raises change
    ''' notifications for each value that differs from its starting state.
    ''' </summary>
    Public Function GetClone() As HQVendorPartNo
        Dim clone As HQVendorPartNo
        clone = New HQVendorPartNo()
        ' A new GUID keeps the clone from being matched to the source's dto.
        clone.DtoGUID = Guid.NewGuid()
        ' Only the data columns are copied: IsDeleted, ParentList, the Original baseline and the
        ' edit snapshot are not, and a Nothing-or-empty source string leaves the clone's field as
        ' LoadNew left it.
        clone.Part_ID = Me.Part_ID
        clone.VendorPartNo = Me.VendorPartNo
        clone.Item_ID = Me.Item_ID
        clone.Vendor_ID = Me.Vendor_ID
        clone.Min_Qty_NR = Me.Min_Qty_NR
        clone.Order_Qty_NR = Me.Order_Qty_NR
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN
        clone.Order_YN = Me.Order_YN
        clone.Vendor_Name_TX = Me.Vendor_Name_TX
        clone.Vendor_PO_Description_TX = Me.Vendor_PO_Description_TX
        clone.Cost_NR = Me.Cost_NR
        clone.Order_Item_ID = Me.Order_Item_ID
        clone.Extra_Cost_NR = Me.Extra_Cost_NR
        clone.Freight_Cost_NR = Me.Freight_Cost_NR
        clone.Cost_Discount_NR = Me.Cost_Discount_NR
        clone.Sugg_Price_NR = Me.Sugg_Price_NR
        clone.Sugg_Margin_NR = Me.Sugg_Margin_NR
        clone.Default_Vendor_YN = Me.Default_Vendor_YN
        clone.Case_Cost_NR = Me.Case_Cost_NR
        clone.Vendor_Unit_TX = Me.Vendor_Unit_TX
        clone.Store_Catalog_ID = Me.Store_Catalog_ID
        ' Returned without AcceptChanges, so this method sets no Original baseline on the clone
        ' from the copied values.
        Return clone
    End Function
End Class
