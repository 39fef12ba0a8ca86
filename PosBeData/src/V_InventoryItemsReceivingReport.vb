' Holds one row of an inventory receiving report as an editable business object that tracks
' changes, and moves values between itself and a dtoV_InventoryItemsReceivingReport. Each of the
' twenty-two columns lives in three fields: the current value, an Old copy that BeginEdit takes
' and CancelEdit restores, and an Org copy that AcceptChanges takes and the Original read-only
' properties expose. LoadDataFromDto pushes dto values through the property setters between
' StartDataLoad and EndDataLoad, then may accept them as the baseline. GetDto builds a fresh dto
' from the current values and flags it as inserted or changed. Setters store a value and call
' NotifyPropertyChanged only when it really differs, and they treat Nothing and empty strings
' alike.
Imports GalriVik
Imports PosCommon

Public Class V_InventoryItemsReceivingReport
  Inherits BaseBizDataObject

  ''' <summary>
  ''' Identity copied to and from the dto; GetClone gives the copy a new value from Guid.NewGuid
  ''' rather than sharing this one.
  ''' </summary>
  Private m_DtoGUID As Guid
#Region "private properties"
  ''' <summary>
  ''' Last dto given to LoadDataFromDto or built by GetDto; each GetDto call replaces it with a new
  ''' instance.
  ''' </summary>
  Private m_Dto As dtoV_InventoryItemsReceivingReport

  ''' <summary>
  ''' Current column values; the public properties read and write these, and BeginEdit, CancelEdit
  ''' and AcceptChanges copy them to and from the Old and Org groups.
  ''' </summary>
  Private m_Vendor_ID As Nullable(Of Decimal)
  Private m_Vendor_Name_TX As String
  Private m_Color_Name_TX As String
  Private m_Amnt_Nr As Nullable(Of Decimal)
  Private m_Inventory_Receive_DT As Nullable(Of DateTime)
  Private m_UPC_TX As String
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Name_TX As String
  Private m_Size_TX As String
  Private m_Style_TX As String
  Private m_VendorPartNo As String
  Private m_Mfg_Name_TX As String
  Private m_Qty_Nr As Nullable(Of Decimal)
  Private m_Category_ID As Nullable(Of Decimal)
  Private m_Category As String
  Private m_Dept_ID As Nullable(Of Decimal)
  Private m_Dept As String
  Private m_PO_No_TX As String
  Private m_Account_Set_ID As Nullable(Of Decimal)
  Private m_Account_Name_TX As String
  Private m_Ref_Receive_Sts_CD As String
  Private m_Inventory_Receive_ID As Nullable(Of Decimal)

  ''' <summary>
  ''' Snapshot of the current values, taken by the first BeginEdit of an edit session and copied
  ''' back by CancelEdit; nothing else in this class reads them.
  ''' </summary>
  Private m_OldVendor_ID As Nullable(Of Decimal)
  Private m_OldVendor_Name_TX As String
  Private m_OldColor_Name_TX As String
  Private m_OldAmnt_Nr As Nullable(Of Decimal)
  Private m_OldInventory_Receive_DT As Nullable(Of DateTime)
  Private m_OldUPC_TX As String
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldName_TX As String
  Private m_OldSize_TX As String
  Private m_OldStyle_TX As String
  Private m_OldVendorPartNo As String
  Private m_OldMfg_Name_TX As String
  Private m_OldQty_Nr As Nullable(Of Decimal)
  Private m_OldCategory_ID As Nullable(Of Decimal)
  Private m_OldCategory As String
  Private m_OldDept_ID As Nullable(Of Decimal)
  Private m_OldDept As String
  Private m_OldPO_No_TX As String
  Private m_OldAccount_Set_ID As Nullable(Of Decimal)
  Private m_OldAccount_Name_TX As String
  Private m_OldRef_Receive_Sts_CD As String
  Private m_OldInventory_Receive_ID As Nullable(Of Decimal)

#End Region

#Region "constructor"

  ''' <summary>
  ''' Parameterless form, also used by GetClone; it only calls LoadNew from the base class and
  ''' assigns no column itself.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Fills every current field straight from the arguments and bypasses the setters, so no change
  ''' notification is raised; it does not call LoadNew or set DtoGUID, and the Old and Org groups
  ''' stay unassigned until BeginEdit or AcceptChanges runs.
  ''' </summary>
  Public Sub New(ByVal nVendor_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nColor_Name_TX As String, ByVal nAmnt_Nr As Nullable(Of Decimal), ByVal nInventory_Receive_DT As Nullable(Of DateTime), ByVal nUPC_TX As String, ByVal nItem_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nSize_TX As String, ByVal nStyle_TX As String, ByVal nVendorPartNo As String, ByVal nMfg_Name_TX As String, ByVal nQty_Nr As Nullable(Of Decimal), ByVal nCategory_ID As Nullable(Of Decimal), ByVal nCategory As String, ByVal nDept_ID As Nullable(Of Decimal), ByVal nDept As String, ByVal nPO_No_TX As String, ByVal nAccount_Set_ID As Nullable(Of Decimal), ByVal nAccount_Name_TX As String, ByVal nRef_Receive_Sts_CD As String, ByVal nInventory_Receive_ID As Nullable(Of Decimal))
    m_Vendor_ID = nVendor_ID
    m_Vendor_Name_TX = nVendor_Name_TX
    m_Color_Name_TX = nColor_Name_TX
    m_Amnt_Nr = nAmnt_Nr
    m_Inventory_Receive_DT = nInventory_Receive_DT
    m_UPC_TX = nUPC_TX
    m_Item_ID = nItem_ID
    m_Name_TX = nName_TX
    m_Size_TX = nSize_TX
    m_Style_TX = nStyle_TX
    m_VendorPartNo = nVendorPartNo
    m_Mfg_Name_TX = nMfg_Name_TX
    m_Qty_Nr = nQty_Nr
    m_Category_ID = nCategory_ID
    m_Category = nCategory
    m_Dept_ID = nDept_ID
    m_Dept = nDept
    m_PO_No_TX = nPO_No_TX
    m_Account_Set_ID = nAccount_Set_ID
    m_Account_Name_TX = nAccount_Name_TX
    m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
    m_Inventory_Receive_ID = nInventory_Receive_ID
  End Sub

#End Region


  ''' <summary>
  ''' Declared Friend so code in the same assembly, such as the owning collection, can set it
  ''' directly; CancelEdit uses it to take a new, cancelled row out of that list.
  ''' </summary>
  Friend m_ParentList As V_InventoryItemsReceivingReportCollection
  Public Property ParentList() As V_InventoryItemsReceivingReportCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As V_InventoryItemsReceivingReportCollection)
      m_ParentList = Value
    End Set
  End Property

  ''' <summary>
  ''' Makes the current values the new baseline by copying each one into its Org field, which the
  ''' Original properties then report; base processing runs only after all the copies.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgVendor_ID = m_Vendor_ID
    m_OrgVendor_Name_TX = m_Vendor_Name_TX
    m_OrgColor_Name_TX = m_Color_Name_TX
    m_OrgAmnt_Nr = m_Amnt_Nr
    m_OrgInventory_Receive_DT = m_Inventory_Receive_DT
    m_OrgUPC_TX = m_UPC_TX
    m_OrgItem_ID = m_Item_ID
    m_OrgName_TX = m_Name_TX
    m_OrgSize_TX = m_Size_TX
    m_OrgStyle_TX = m_Style_TX
    m_OrgVendorPartNo = m_VendorPartNo
    m_OrgMfg_Name_TX = m_Mfg_Name_TX
    m_OrgQty_Nr = m_Qty_Nr
    m_OrgCategory_ID = m_Category_ID
    m_OrgCategory = m_Category
    m_OrgDept_ID = m_Dept_ID
    m_OrgDept = m_Dept
    m_OrgPO_No_TX = m_PO_No_TX
    m_OrgAccount_Set_ID = m_Account_Set_ID
    m_OrgAccount_Name_TX = m_Account_Name_TX
    m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
    m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Copies current values into the Old fields only when no edit is already open, so repeated calls
  ''' in one session keep the first snapshot; e.g. BeginEdit with Qty_Nr 5, set Qty_Nr to 7, call
  ''' BeginEdit again, then CancelEdit restores 5, not 7.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not (m_Editing) Then
      m_OldVendor_ID = m_Vendor_ID
      m_OldVendor_Name_TX = m_Vendor_Name_TX
      m_OldColor_Name_TX = m_Color_Name_TX
      m_OldAmnt_Nr = m_Amnt_Nr
      m_OldInventory_Receive_DT = m_Inventory_Receive_DT
      m_OldUPC_TX = m_UPC_TX
      m_OldItem_ID = m_Item_ID
      m_OldName_TX = m_Name_TX
      m_OldSize_TX = m_Size_TX
      m_OldStyle_TX = m_Style_TX
      m_OldVendorPartNo = m_VendorPartNo
      m_OldMfg_Name_TX = m_Mfg_Name_TX
      m_OldQty_Nr = m_Qty_Nr
      m_OldCategory_ID = m_Category_ID
      m_OldCategory = m_Category
      m_OldDept_ID = m_Dept_ID
      m_OldDept = m_Dept
      m_OldPO_No_TX = m_PO_No_TX
      m_OldAccount_Set_ID = m_Account_Set_ID
      m_OldAccount_Name_TX = m_Account_Name_TX
      m_OldRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
      m_OldInventory_Receive_ID = m_Inventory_Receive_ID
    End If
    ' Set on every call, after the snapshot, so later BeginEdit calls skip the copy until the flag
    ' is cleared, as CancelEdit does.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the snapshot by writing the fields directly, so no NotifyPropertyChanged call is made
  ''' for reverted values; nothing is restored when no edit is open.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If (m_Editing) Then
      m_Vendor_ID = m_OldVendor_ID
      m_Vendor_Name_TX = m_OldVendor_Name_TX
      m_Color_Name_TX = m_OldColor_Name_TX
      m_Amnt_Nr = m_OldAmnt_Nr
      m_Inventory_Receive_DT = m_OldInventory_Receive_DT
      m_UPC_TX = m_OldUPC_TX
      m_Item_ID = m_OldItem_ID
      m_Name_TX = m_OldName_TX
      m_Size_TX = m_OldSize_TX
      m_Style_TX = m_OldStyle_TX
      m_VendorPartNo = m_OldVendorPartNo
      m_Mfg_Name_TX = m_OldMfg_Name_TX
      m_Qty_Nr = m_OldQty_Nr
      m_Category_ID = m_OldCategory_ID
      m_Category = m_OldCategory
      m_Dept_ID = m_OldDept_ID
      m_Dept = m_OldDept
      m_PO_No_TX = m_OldPO_No_TX
      m_Account_Set_ID = m_OldAccount_Set_ID
      m_Account_Name_TX = m_OldAccount_Name_TX
      m_Ref_Receive_Sts_CD = m_OldRef_Receive_Sts_CD
      m_Inventory_Receive_ID = m_OldInventory_Receive_ID
    End If
    ' Runs whether or not an edit was open: a row the base class marks as new is removed from its
    ' parent list on cancel; when no parent list is set, the row is left where it is.
    If m_NewObject And Not (m_ParentList Is Nothing) Then
      m_ParentList.Remove(Me)
    End If
    ' Closes the session so the next BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub

#Region "public properties"
  ''' <summary>
  ''' Plain get and set, with no equality check or notification, unlike the column properties.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property
  ''' <summary>
  ''' Nullable decimal column; the getter returns Nothing when no value is stored and the value
  ''' otherwise, which matches the stored field in both cases.
  ''' </summary>
  Public Property Vendor_ID() As Nullable(Of Decimal)
    Get
      ' Return Nothing in a getter typed Nullable(Of Decimal) yields a Nullable with no value, not
      ' zero.
      If (Not (m_Vendor_ID.HasValue)) Then
        Return Nothing
      Else
        Return m_Vendor_ID.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      ' The three branches cover the only real changes: unset to set, set to unset, and set to a
      ' different value. Both unset or equal values match no branch, so the field is left alone
      ' and nothing is notified. Example: stored 10 and assigned 10 does nothing; assigned Nothing
      ' takes the second branch; assigned 12 takes the third.
      If nValue.HasValue And (Not (m_Vendor_ID.HasValue)) Then
        m_Vendor_ID = nValue
        NotifyPropertyChanged("Vendor_ID")
      ElseIf m_Vendor_ID.HasValue And (Not (nValue.HasValue)) Then
        m_Vendor_ID = nValue
        NotifyPropertyChanged("Vendor_ID")
      ElseIf nValue.HasValue AndAlso m_Vendor_ID.HasValue AndAlso (Not (nValue.Equals(m_Vendor_ID))) Then
        m_Vendor_ID = nValue
        NotifyPropertyChanged("Vendor_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' String column; the setter treats Nothing and the empty string as the same blank value.
  ''' </summary>
  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal nValue As String)
      ' First branch covers blank to non-blank, the second non-blank to blank (storing whichever
      ' blank form was passed), and the third two different non-blank values. Example: stored
      ' Nothing and assigned "" matches none, so the field stays Nothing and nothing is notified;
      ' stored "" and assigned Nothing likewise stays "".
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
        m_Vendor_Name_TX = nValue
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_Vendor_Name_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_Vendor_Name_TX = nValue
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Vendor_Name_TX))) AndAlso (Not (nValue.Equals(m_Vendor_Name_TX)))) Then
        m_Vendor_Name_TX = nValue
        NotifyPropertyChanged("Vendor_Name_TX")
      End If
    End Set
  End Property
  Public Property Color_Name_TX() As String
    Get
      Return m_Color_Name_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Color_Name_TX)) Then
        m_Color_Name_TX = nValue
        NotifyPropertyChanged("Color_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_Color_Name_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_Color_Name_TX = nValue
        NotifyPropertyChanged("Color_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Color_Name_TX))) AndAlso (Not (nValue.Equals(m_Color_Name_TX)))) Then
        m_Color_Name_TX = nValue
        NotifyPropertyChanged("Color_Name_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable pattern as Vendor_ID; GetDto and GetClone read the amount through this getter,
  ''' so they see exactly the stored field.
  ''' </summary>
  Public Property Amnt_Nr() As Nullable(Of Decimal)
    Get
      If (Not (m_Amnt_Nr.HasValue)) Then
        Return Nothing
      Else
        Return m_Amnt_Nr.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      If nValue.HasValue And (Not (m_Amnt_Nr.HasValue)) Then
        m_Amnt_Nr = nValue
        NotifyPropertyChanged("Amnt_Nr")
      ElseIf m_Amnt_Nr.HasValue And (Not (nValue.HasValue)) Then
        m_Amnt_Nr = nValue
        NotifyPropertyChanged("Amnt_Nr")
      ElseIf nValue.HasValue AndAlso m_Amnt_Nr.HasValue AndAlso (Not (nValue.Equals(m_Amnt_Nr))) Then
        m_Amnt_Nr = nValue
        NotifyPropertyChanged("Amnt_Nr")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Dates follow the same rule; DateTime equality compares ticks only, so two values at the same
  ''' instant but with a different Kind count as equal and nothing is notified.
  ''' </summary>
  Public Property Inventory_Receive_DT() As Nullable(Of DateTime)
    Get
      If (Not (m_Inventory_Receive_DT.HasValue)) Then
        Return Nothing
      Else
        Return m_Inventory_Receive_DT.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of DateTime))
      If nValue.HasValue And (Not (m_Inventory_Receive_DT.HasValue)) Then
        m_Inventory_Receive_DT = nValue
        NotifyPropertyChanged("Inventory_Receive_DT")
      ElseIf m_Inventory_Receive_DT.HasValue And (Not (nValue.HasValue)) Then
        m_Inventory_Receive_DT = nValue
        NotifyPropertyChanged("Inventory_Receive_DT")
      ElseIf nValue.HasValue AndAlso m_Inventory_Receive_DT.HasValue AndAlso (Not (nValue.Equals(m_Inventory_Receive_DT))) Then
        m_Inventory_Receive_DT = nValue
        NotifyPropertyChanged("Inventory_Receive_DT")
      End If
    End Set
  End Property
  ''' <summary>
  ''' UPC text follows the blank-equals-blank rule: clearing a stored "123" with "" notifies once,
  ''' and then assigning Nothing does nothing because both are blank.
  ''' </summary>
  Public Property UPC_TX() As String
    Get
      Return m_UPC_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_UPC_TX)) Then
        m_UPC_TX = nValue
        NotifyPropertyChanged("UPC_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_UPC_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_UPC_TX = nValue
        NotifyPropertyChanged("UPC_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_UPC_TX))) AndAlso (Not (nValue.Equals(m_UPC_TX)))) Then
        m_UPC_TX = nValue
        NotifyPropertyChanged("UPC_TX")
      End If
    End Set
  End Property
  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      If (Not (m_Item_ID.HasValue)) Then
        Return Nothing
      Else
        Return m_Item_ID.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      If nValue.HasValue And (Not (m_Item_ID.HasValue)) Then
        m_Item_ID = nValue
        NotifyPropertyChanged("Item_ID")
      ElseIf m_Item_ID.HasValue And (Not (nValue.HasValue)) Then
        m_Item_ID = nValue
        NotifyPropertyChanged("Item_ID")
      ElseIf nValue.HasValue AndAlso m_Item_ID.HasValue AndAlso (Not (nValue.Equals(m_Item_ID))) Then
        m_Item_ID = nValue
        NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property
  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Name_TX)) Then
        m_Name_TX = nValue
        NotifyPropertyChanged("Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_Name_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_Name_TX = nValue
        NotifyPropertyChanged("Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Name_TX))) AndAlso (Not (nValue.Equals(m_Name_TX)))) Then
        m_Name_TX = nValue
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property
  Public Property Size_TX() As String
    Get
      Return m_Size_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Size_TX)) Then
        m_Size_TX = nValue
        NotifyPropertyChanged("Size_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_Size_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_Size_TX = nValue
        NotifyPropertyChanged("Size_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Size_TX))) AndAlso (Not (nValue.Equals(m_Size_TX)))) Then
        m_Size_TX = nValue
        NotifyPropertyChanged("Size_TX")
      End If
    End Set
  End Property
  Public Property Style_TX() As String
    Get
      Return m_Style_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Style_TX)) Then
        m_Style_TX = nValue
        NotifyPropertyChanged("Style_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_Style_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_Style_TX = nValue
        NotifyPropertyChanged("Style_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Style_TX))) AndAlso (Not (nValue.Equals(m_Style_TX)))) Then
        m_Style_TX = nValue
        NotifyPropertyChanged("Style_TX")
      End If
    End Set
  End Property
  Public Property VendorPartNo() As String
    Get
      Return m_VendorPartNo
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_VendorPartNo)) Then
        m_VendorPartNo = nValue
        NotifyPropertyChanged("VendorPartNo")
      ElseIf ((Not (String.IsNullOrEmpty(m_VendorPartNo))) And String.IsNullOrEmpty(nValue)) Then
        m_VendorPartNo = nValue
        NotifyPropertyChanged("VendorPartNo")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_VendorPartNo))) AndAlso (Not (nValue.Equals(m_VendorPartNo)))) Then
        m_VendorPartNo = nValue
        NotifyPropertyChanged("VendorPartNo")
      End If
    End Set
  End Property
  Public Property Mfg_Name_TX() As String
    Get
      Return m_Mfg_Name_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Mfg_Name_TX)) Then
        m_Mfg_Name_TX = nValue
        NotifyPropertyChanged("Mfg_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_Mfg_Name_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_Mfg_Name_TX = nValue
        NotifyPropertyChanged("Mfg_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Mfg_Name_TX))) AndAlso (Not (nValue.Equals(m_Mfg_Name_TX)))) Then
        m_Mfg_Name_TX = nValue
        NotifyPropertyChanged("Mfg_Name_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' A quantity of 0 is a real value, not a blank: stored Nothing and assigned 0 takes the first
  ''' branch and notifies.
  ''' </summary>
  Public Property Qty_Nr() As Nullable(Of Decimal)
    Get
      If (Not (m_Qty_Nr.HasValue)) Then
        Return Nothing
      Else
        Return m_Qty_Nr.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      If nValue.HasValue And (Not (m_Qty_Nr.HasValue)) Then
        m_Qty_Nr = nValue
        NotifyPropertyChanged("Qty_Nr")
      ElseIf m_Qty_Nr.HasValue And (Not (nValue.HasValue)) Then
        m_Qty_Nr = nValue
        NotifyPropertyChanged("Qty_Nr")
      ElseIf nValue.HasValue AndAlso m_Qty_Nr.HasValue AndAlso (Not (nValue.Equals(m_Qty_Nr))) Then
        m_Qty_Nr = nValue
        NotifyPropertyChanged("Qty_Nr")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Category_ID and Category are separate columns set independently; assigning one does not change
  ''' the other.
  ''' </summary>
  Public Property Category_ID() As Nullable(Of Decimal)
    Get
      If (Not (m_Category_ID.HasValue)) Then
        Return Nothing
      Else
        Return m_Category_ID.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      If nValue.HasValue And (Not (m_Category_ID.HasValue)) Then
        m_Category_ID = nValue
        NotifyPropertyChanged("Category_ID")
      ElseIf m_Category_ID.HasValue And (Not (nValue.HasValue)) Then
        m_Category_ID = nValue
        NotifyPropertyChanged("Category_ID")
      ElseIf nValue.HasValue AndAlso m_Category_ID.HasValue AndAlso (Not (nValue.Equals(m_Category_ID))) Then
        m_Category_ID = nValue
        NotifyPropertyChanged("Category_ID")
      End If
    End Set
  End Property
  Public Property Category() As String
    Get
      Return m_Category
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Category)) Then
        m_Category = nValue
        NotifyPropertyChanged("Category")
      ElseIf ((Not (String.IsNullOrEmpty(m_Category))) And String.IsNullOrEmpty(nValue)) Then
        m_Category = nValue
        NotifyPropertyChanged("Category")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Category))) AndAlso (Not (nValue.Equals(m_Category)))) Then
        m_Category = nValue
        NotifyPropertyChanged("Category")
      End If
    End Set
  End Property
  Public Property Dept_ID() As Nullable(Of Decimal)
    Get
      If (Not (m_Dept_ID.HasValue)) Then
        Return Nothing
      Else
        Return m_Dept_ID.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      If nValue.HasValue And (Not (m_Dept_ID.HasValue)) Then
        m_Dept_ID = nValue
        NotifyPropertyChanged("Dept_ID")
      ElseIf m_Dept_ID.HasValue And (Not (nValue.HasValue)) Then
        m_Dept_ID = nValue
        NotifyPropertyChanged("Dept_ID")
      ElseIf nValue.HasValue AndAlso m_Dept_ID.HasValue AndAlso (Not (nValue.Equals(m_Dept_ID))) Then
        m_Dept_ID = nValue
        NotifyPropertyChanged("Dept_ID")
      End If
    End Set
  End Property
  Public Property Dept() As String
    Get
      Return m_Dept
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Dept)) Then
        m_Dept = nValue
        NotifyPropertyChanged("Dept")
      ElseIf ((Not (String.IsNullOrEmpty(m_Dept))) And String.IsNullOrEmpty(nValue)) Then
        m_Dept = nValue
        NotifyPropertyChanged("Dept")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Dept))) AndAlso (Not (nValue.Equals(m_Dept)))) Then
        m_Dept = nValue
        NotifyPropertyChanged("Dept")
      End If
    End Set
  End Property
  ''' <summary>
  ''' The PO number is stored as text, so "0012" and "12" are different values and assigning one
  ''' after the other notifies.
  ''' </summary>
  Public Property PO_No_TX() As String
    Get
      Return m_PO_No_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_PO_No_TX)) Then
        m_PO_No_TX = nValue
        NotifyPropertyChanged("PO_No_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_PO_No_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_PO_No_TX = nValue
        NotifyPropertyChanged("PO_No_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_PO_No_TX))) AndAlso (Not (nValue.Equals(m_PO_No_TX)))) Then
        m_PO_No_TX = nValue
        NotifyPropertyChanged("PO_No_TX")
      End If
    End Set
  End Property
  Public Property Account_Set_ID() As Nullable(Of Decimal)
    Get
      If (Not (m_Account_Set_ID.HasValue)) Then
        Return Nothing
      Else
        Return m_Account_Set_ID.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      If nValue.HasValue And (Not (m_Account_Set_ID.HasValue)) Then
        m_Account_Set_ID = nValue
        NotifyPropertyChanged("Account_Set_ID")
      ElseIf m_Account_Set_ID.HasValue And (Not (nValue.HasValue)) Then
        m_Account_Set_ID = nValue
        NotifyPropertyChanged("Account_Set_ID")
      ElseIf nValue.HasValue AndAlso m_Account_Set_ID.HasValue AndAlso (Not (nValue.Equals(m_Account_Set_ID))) Then
        m_Account_Set_ID = nValue
        NotifyPropertyChanged("Account_Set_ID")
      End If
    End Set
  End Property
  Public Property Account_Name_TX() As String
    Get
      Return m_Account_Name_TX
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Account_Name_TX)) Then
        m_Account_Name_TX = nValue
        NotifyPropertyChanged("Account_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(m_Account_Name_TX))) And String.IsNullOrEmpty(nValue)) Then
        m_Account_Name_TX = nValue
        NotifyPropertyChanged("Account_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Account_Name_TX))) AndAlso (Not (nValue.Equals(m_Account_Name_TX)))) Then
        m_Account_Name_TX = nValue
        NotifyPropertyChanged("Account_Name_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' The status code is compared exactly, so leading or trailing spaces make a different value and
  ''' cause a notification.
  ''' </summary>
  Public Property Ref_Receive_Sts_CD() As String
    Get
      Return m_Ref_Receive_Sts_CD
    End Get
    Set(ByVal nValue As String)
      If ((Not (String.IsNullOrEmpty(nValue))) And String.IsNullOrEmpty(m_Ref_Receive_Sts_CD)) Then
        m_Ref_Receive_Sts_CD = nValue
        NotifyPropertyChanged("Ref_Receive_Sts_CD")
      ElseIf ((Not (String.IsNullOrEmpty(m_Ref_Receive_Sts_CD))) And String.IsNullOrEmpty(nValue)) Then
        m_Ref_Receive_Sts_CD = nValue
        NotifyPropertyChanged("Ref_Receive_Sts_CD")
      ElseIf ((Not (String.IsNullOrEmpty(nValue))) AndAlso (Not (String.IsNullOrEmpty(m_Ref_Receive_Sts_CD))) AndAlso (Not (nValue.Equals(m_Ref_Receive_Sts_CD)))) Then
        m_Ref_Receive_Sts_CD = nValue
        NotifyPropertyChanged("Ref_Receive_Sts_CD")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable pattern; LoadDataFromDto assigns this column last, just before EndDataLoad.
  ''' </summary>
  Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
    Get
      If (Not (m_Inventory_Receive_ID.HasValue)) Then
        Return Nothing
      Else
        Return m_Inventory_Receive_ID.Value
      End If
    End Get
    Set(ByVal nValue As Nullable(Of Decimal))
      If nValue.HasValue And (Not (m_Inventory_Receive_ID.HasValue)) Then
        m_Inventory_Receive_ID = nValue
        NotifyPropertyChanged("Inventory_Receive_ID")
      ElseIf m_Inventory_Receive_ID.HasValue And (Not (nValue.HasValue)) Then
        m_Inventory_Receive_ID = nValue
        NotifyPropertyChanged("Inventory_Receive_ID")
      ElseIf nValue.HasValue AndAlso m_Inventory_Receive_ID.HasValue AndAlso (Not (nValue.Equals(m_Inventory_Receive_ID))) Then
        m_Inventory_Receive_ID = nValue
        NotifyPropertyChanged("Inventory_Receive_ID")
      End If
    End Set
  End Property
#End Region

#Region "read only properties"

#Region "Original values"
  ''' <summary>
  ''' Baseline that only AcceptChanges writes in this class; until AcceptChanges first runs, these
  ''' fields hold Nothing and the Original properties report Nothing.
  ''' </summary>
  Private m_OrgVendor_ID As Nullable(Of Decimal)
  Private m_OrgVendor_Name_TX As String
  Private m_OrgColor_Name_TX As String
  Private m_OrgAmnt_Nr As Nullable(Of Decimal)
  Private m_OrgInventory_Receive_DT As Nullable(Of DateTime)
  Private m_OrgUPC_TX As String
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgName_TX As String
  Private m_OrgSize_TX As String
  Private m_OrgStyle_TX As String
  Private m_OrgVendorPartNo As String
  Private m_OrgMfg_Name_TX As String
  Private m_OrgQty_Nr As Nullable(Of Decimal)
  Private m_OrgCategory_ID As Nullable(Of Decimal)
  Private m_OrgCategory As String
  Private m_OrgDept_ID As Nullable(Of Decimal)
  Private m_OrgDept As String
  Private m_OrgPO_No_TX As String
  Private m_OrgAccount_Set_ID As Nullable(Of Decimal)
  Private m_OrgAccount_Name_TX As String
  Private m_OrgRef_Receive_Sts_CD As String
  Private m_OrgInventory_Receive_ID As Nullable(Of Decimal)

#End Region

#Region "Original public read only properties"

  ''' <summary>
  ''' Read-only view of the Org baseline; comparing it with Vendor_ID shows whether the vendor
  ''' changed since the last AcceptChanges.
  ''' </summary>
  Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgVendor_ID
    End Get
  End Property

  Public ReadOnly Property OriginalVendor_Name_TX() As String
    Get
      Return m_OrgVendor_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalColor_Name_TX() As String
    Get
      Return m_OrgColor_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalAmnt_Nr() As Nullable(Of Decimal)
    Get
      Return m_OrgAmnt_Nr
    End Get
  End Property

  Public ReadOnly Property OriginalInventory_Receive_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgInventory_Receive_DT
    End Get
  End Property

  Public ReadOnly Property OriginalUPC_TX() As String
    Get
      Return m_OrgUPC_TX
    End Get
  End Property

  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalSize_TX() As String
    Get
      Return m_OrgSize_TX
    End Get
  End Property

  Public ReadOnly Property OriginalStyle_TX() As String
    Get
      Return m_OrgStyle_TX
    End Get
  End Property

  Public ReadOnly Property OriginalVendorPartNo() As String
    Get
      Return m_OrgVendorPartNo
    End Get
  End Property

  Public ReadOnly Property OriginalMfg_Name_TX() As String
    Get
      Return m_OrgMfg_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalQty_Nr() As Nullable(Of Decimal)
    Get
      Return m_OrgQty_Nr
    End Get
  End Property

  Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgCategory_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCategory() As String
    Get
      Return m_OrgCategory
    End Get
  End Property

  Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgDept_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDept() As String
    Get
      Return m_OrgDept
    End Get
  End Property

  Public ReadOnly Property OriginalPO_No_TX() As String
    Get
      Return m_OrgPO_No_TX
    End Get
  End Property

  Public ReadOnly Property OriginalAccount_Set_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgAccount_Set_ID
    End Get
  End Property

  Public ReadOnly Property OriginalAccount_Name_TX() As String
    Get
      Return m_OrgAccount_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Receive_Sts_CD() As String
    Get
      Return m_OrgRef_Receive_Sts_CD
    End Get
  End Property

  Public ReadOnly Property OriginalInventory_Receive_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgInventory_Receive_ID
    End Get
  End Property

#End Region

#End Region

#Region "public methods"

  ''' <summary>
  ''' Always returns Nothing, so code that relies on a key from PkId gets none from this class.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Nothing
    End Get
  End Property

  ''' <summary>
  ''' Convenience overload that always accepts the loaded values as the new baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryItemsReceivingReport)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Copies the dto through the public setters, so each column follows the same equality rules as
  ''' any other assignment; a value equal to the current one is not reassigned, and a blank dto
  ''' string leaves a Nothing field as it is. With Accept False, this method does not touch the Org
  ''' fields itself.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryItemsReceivingReport, ByVal Accept As Boolean)
    ' The column assignments sit between StartDataLoad and EndDataLoad, which come from the base
    ' class.
    StartDataLoad()
    ' Keeps a reference to the given dto; if the dto is Nothing, the next line fails when it reads
    ' DtoGUID.
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    ' Deleted state is taken from the dto before any column is set.
    Me.IsDeleted = dto.IsDeleted
    Me.Vendor_ID = dto.Vendor_ID
    Me.Vendor_Name_TX = dto.Vendor_Name_TX
    Me.Color_Name_TX = dto.Color_Name_TX
    Me.Amnt_Nr = dto.Amnt_Nr
    Me.Inventory_Receive_DT = dto.Inventory_Receive_DT
    Me.UPC_TX = dto.UPC_TX
    Me.Item_ID = dto.Item_ID
    Me.Name_TX = dto.Name_TX
    Me.Size_TX = dto.Size_TX
    Me.Style_TX = dto.Style_TX
    Me.VendorPartNo = dto.VendorPartNo
    Me.Mfg_Name_TX = dto.Mfg_Name_TX
    Me.Qty_Nr = dto.Qty_Nr
    Me.Category_ID = dto.Category_ID
    Me.Category = dto.Category
    Me.Dept_ID = dto.Dept_ID
    Me.Dept = dto.Dept
    Me.PO_No_TX = dto.PO_No_TX
    Me.Account_Set_ID = dto.Account_Set_ID
    Me.Account_Name_TX = dto.Account_Name_TX
    Me.Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD
    Me.Inventory_Receive_ID = dto.Inventory_Receive_ID
    EndDataLoad()
    ' Acceptance comes after EndDataLoad, so the baseline is taken from the fully loaded values.
    If (Accept) Then
      Me.AcceptChanges()
    End If
    ' Runs after acceptance, whatever the value of Accept.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new dto on each call from the current values read through the getters, then lets
  ''' GetChildDtos add to it; the result is also kept in m_Dto.
  ''' </summary>
  Public Function GetDto() As dtoV_InventoryItemsReceivingReport
    m_Dto = New dtoV_InventoryItemsReceivingReport
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' Inserted takes precedence: an inserted row gets only IsInserted, and its dto HasChanges is
    ' not set even if it has edits; a row that is neither inserted nor changed leaves both flags
    ' at the dto's defaults.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Vendor_ID = Me.Vendor_ID
    m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
    m_Dto.Color_Name_TX = Me.Color_Name_TX
    m_Dto.Amnt_Nr = Me.Amnt_Nr
    m_Dto.Inventory_Receive_DT = Me.Inventory_Receive_DT
    m_Dto.UPC_TX = Me.UPC_TX
    m_Dto.Item_ID = Me.Item_ID
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.Size_TX = Me.Size_TX
    m_Dto.Style_TX = Me.Style_TX
    m_Dto.VendorPartNo = Me.VendorPartNo
    m_Dto.Mfg_Name_TX = Me.Mfg_Name_TX
    m_Dto.Qty_Nr = Me.Qty_Nr
    m_Dto.Category_ID = Me.Category_ID
    m_Dto.Category = Me.Category
    m_Dto.Dept_ID = Me.Dept_ID
    m_Dto.Dept = Me.Dept
    m_Dto.PO_No_TX = Me.PO_No_TX
    m_Dto.Account_Set_ID = Me.Account_Set_ID
    m_Dto.Account_Name_TX = Me.Account_Name_TX
    m_Dto.Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD
    m_Dto.Inventory_Receive_ID = Me.Inventory_Receive_ID
    ' Called only after every column is copied, once m_Dto holds the new instance.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Copies the current column values into a new object through its setters, so the same equality
  ''' rules apply. IsDeleted, ParentList, and the Old and Org values are not carried over.
  ''' </summary>
  Public Function GetClone() As V_InventoryItemsReceivingReport
    Dim nV_InventoryItemsReceivingReport As New V_InventoryItemsReceivingReport
    ' A new GUID keeps the clone's dto separate from this row's.
    nV_InventoryItemsReceivingReport.DtoGUID = Guid.NewGuid
    nV_InventoryItemsReceivingReport.Vendor_ID = Me.Vendor_ID
    nV_InventoryItemsReceivingReport.Vendor_Name_TX = Me.Vendor_Name_TX
    nV_InventoryItemsReceivingReport.Color_Name_TX = Me.Color_Name_TX
    nV_InventoryItemsReceivingReport.Amnt_Nr = Me.Amnt_Nr
    nV_InventoryItemsReceivingReport.Inventory_Receive_DT = Me.Inventory_Receive_DT
    nV_InventoryItemsReceivingReport.UPC_TX = Me.UPC_TX
    nV_InventoryItemsReceivingReport.Item_ID = Me.Item_ID
    nV_InventoryItemsReceivingReport.Name_TX = Me.Name_TX
    nV_InventoryItemsReceivingReport.Size_TX = Me.Size_TX
    nV_InventoryItemsReceivingReport.Style_TX = Me.Style_TX
    nV_InventoryItemsReceivingReport.VendorPartNo = Me.VendorPartNo
    nV_InventoryItemsReceivingReport.Mfg_Name_TX = Me.Mfg_Name_TX
    nV_InventoryItemsReceivingReport.Qty_Nr = Me.Qty_Nr
    nV_InventoryItemsReceivingReport.Category_ID = Me.Category_ID
    nV_InventoryItemsReceivingReport.Category = Me.Category
    nV_InventoryItemsReceivingReport.Dept_ID = Me.Dept_ID
    nV_InventoryItemsReceivingReport.Dept = Me.Dept
    nV_InventoryItemsReceivingReport.PO_No_TX = Me.PO_No_TX
    nV_InventoryItemsReceivingReport.Account_Set_ID = Me.Account_Set_ID
    nV_InventoryItemsReceivingReport.Account_Name_TX = Me.Account_Name_TX
    nV_InventoryItemsReceivingReport.Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD
    ' Nothing more is copied after the columns, and the clone is returned without being added to
    ' any list.
    nV_InventoryItemsReceivingReport.Inventory_Receive_ID = Me.Inventory_Receive_ID
    Return nV_InventoryItemsReceivingReport
  End Function

#End Region


End Class
