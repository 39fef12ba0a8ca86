' Holds one row of a sale discount analysis report as an editable business object built on
' GalriVik.BaseBizDataObject. Each of its twenty data fields is kept three times: the current
' value, a backup taken by BeginEdit, and a baseline set by AcceptChanges. Values come in through
' a constructor or LoadDataFromDto, and GetDto sends the current values back out in a fresh dto
' together with insert or change flags. Property setters store a value and call
' NotifyPropertyChanged only when it actually differs, and the string setters treat Nothing and an
' empty string alike. CancelEdit restores the backup and removes a still-new row from its parent
' collection, while GetClone copies the values under a new DtoGUID.
Imports PosCommon
Partial Public Class V_SaleDiscountAnalysisReport
  Inherits GalriVik.BaseBizDataObject
  ''' <summary>
  ''' Backing field for Ext_Price_NR. Unlike the twenty tracked fields, it has no backup or baseline
  ''' copy. The constructors, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and
  ''' GetClone never read or write it.
  ''' </summary>
  Private _Ext_Price_NR As Nullable(Of Decimal)

  ''' <summary>
  ''' Extended discount, computed as quantity sold times the per-unit discount amount, both read
  ''' through their nullable properties. The property type is plain Decimal, so it can never report
  ''' a missing value.
  ''' </summary>
  Public ReadOnly Property ExtDiscAmnt As Decimal
    Get
      ' Both operands must have values. If either the quantity or the discount is missing, the
      ' first branch is taken.
      If Me.Qty_Sold_NR Is Nothing OrElse Me.Discount_Amnt_NR Is Nothing Then
        ' Returning Nothing from a Decimal property yields 0. A row with no quantity or no
        ' discount therefore gives the same result as a real zero discount.
        Return Nothing
      Else
        ' Both operands have values at this point, so the nullable product converts to Decimal
        ' directly. For example, 3 units sold at a 1.50 discount gives 4.50. Decimal
        ' multiplication throws OverflowException if the product exceeds the Decimal range.
        Return Me.Qty_Sold_NR * Me.Discount_Amnt_NR
      End If
    End Get
  End Property

  ''' <summary>
  ''' Plain pass-through property with no change check. Setting it never calls
  ''' NotifyPropertyChanged, even when the value differs.
  ''' </summary>
  Public Property Ext_Price_NR As Nullable(Of Decimal)
    Get
      Return _Ext_Price_NR
    End Get
    Set(value As Nullable(Of Decimal))
      _Ext_Price_NR = value
    End Set
  End Property

  ''' <summary>
  ''' Parameterless constructor, also used by GetClone. It calls LoadNew before any field is
  ''' assigned.
  ''' </summary>
  Public Sub New()
    Me.LoadNew()
  End Sub

  ''' <summary>
  ''' Builds a row from twenty column values by writing the backing fields directly. No setter runs,
  ''' no NotifyPropertyChanged fires, and this constructor does not call LoadNew. The backup and
  ''' baseline fields keep their default Nothing until BeginEdit or AcceptChanges copies into them.
  ''' </summary>
  Public Sub New(nItem_ID As Nullable(Of Decimal), nStore_ID As Nullable(Of Decimal), nStore_Name_TX As String, nRef_Sale_Dtl_CD As String, nSale_Dtl_ID As Nullable(Of Decimal), nUPC_TX As String, nName_TX As String, nQty_Sold_NR As Nullable(Of Decimal), nUnit_Price_NR As Nullable(Of Decimal), nReg_Price_NR As Nullable(Of Decimal), nDiscount_Percent_NR As Nullable(Of Decimal), nDiscount_Amnt_NR As Nullable(Of Decimal), nRef_Price_CD As String, nSale_Dtl_DT As Nullable(Of DateTime), nCategory_ID As Nullable(Of Decimal), nCategory_Name_TX As String, nDept_ID As Nullable(Of Decimal), nDept_Name_TX As String, nDiscount_Type_TX As String, nPromo_Name_TX As String)
    m_Item_ID = nItem_ID
    m_Store_ID = nStore_ID
    m_Store_Name_TX = nStore_Name_TX
    m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
    m_Sale_Dtl_ID = nSale_Dtl_ID
    m_UPC_TX = nUPC_TX
    m_Name_TX = nName_TX
    m_Qty_Sold_NR = nQty_Sold_NR
    m_Unit_Price_NR = nUnit_Price_NR
    m_Reg_Price_NR = nReg_Price_NR
    m_Discount_Percent_NR = nDiscount_Percent_NR
    m_Discount_Amnt_NR = nDiscount_Amnt_NR
    m_Ref_Price_CD = nRef_Price_CD
    m_Sale_Dtl_DT = nSale_Dtl_DT
    m_Category_ID = nCategory_ID
    m_Category_Name_TX = nCategory_Name_TX
    m_Dept_ID = nDept_ID
    m_Dept_Name_TX = nDept_Name_TX
    m_Discount_Type_TX = nDiscount_Type_TX
    m_Promo_Name_TX = nPromo_Name_TX
  End Sub

  ''' <summary>
  ''' Identity that travels with the dto. LoadDataFromDto takes it from the dto, GetDto writes it
  ''' back, and GetClone gives each copy a new one.
  ''' </summary>
  Private m_DtoGUID As Guid

  ''' <summary>
  ''' Dto last passed to LoadDataFromDto or built by GetDto. GetDto replaces it with a new instance
  ''' on every call.
  ''' </summary>
  Private m_Dto As dtoV_SaleDiscountAnalysisReport

  ''' <summary>
  ''' Current values, read and written by the public properties in the Properties region.
  ''' </summary>
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Store_ID As Nullable(Of Decimal)
  Private m_Store_Name_TX As String
  Private m_Ref_Sale_Dtl_CD As String
  Private m_Sale_Dtl_ID As Nullable(Of Decimal)
  Private m_UPC_TX As String
  Private m_Name_TX As String
  Private m_Qty_Sold_NR As Nullable(Of Decimal)
  Private m_Unit_Price_NR As Nullable(Of Decimal)
  Private m_Reg_Price_NR As Nullable(Of Decimal)
  Private m_Discount_Percent_NR As Nullable(Of Decimal)
  Private m_Discount_Amnt_NR As Nullable(Of Decimal)
  Private m_Ref_Price_CD As String
  Private m_Sale_Dtl_DT As Nullable(Of DateTime)
  Private m_Category_ID As Nullable(Of Decimal)
  Private m_Category_Name_TX As String
  Private m_Dept_ID As Nullable(Of Decimal)
  Private m_Dept_Name_TX As String
  Private m_Discount_Type_TX As String
  Private m_Promo_Name_TX As String

  ''' <summary>
  ''' Backup values written by BeginEdit at the start of an edit session. CancelEdit reads them back
  ''' to undo what was changed since then.
  ''' </summary>
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldStore_ID As Nullable(Of Decimal)
  Private m_OldStore_Name_TX As String
  Private m_OldRef_Sale_Dtl_CD As String
  Private m_OldSale_Dtl_ID As Nullable(Of Decimal)
  Private m_OldUPC_TX As String
  Private m_OldName_TX As String
  Private m_OldQty_Sold_NR As Nullable(Of Decimal)
  Private m_OldUnit_Price_NR As Nullable(Of Decimal)
  Private m_OldReg_Price_NR As Nullable(Of Decimal)
  Private m_OldDiscount_Percent_NR As Nullable(Of Decimal)
  Private m_OldDiscount_Amnt_NR As Nullable(Of Decimal)
  Private m_OldRef_Price_CD As String
  Private m_OldSale_Dtl_DT As Nullable(Of DateTime)
  Private m_OldCategory_ID As Nullable(Of Decimal)
  Private m_OldCategory_Name_TX As String
  Private m_OldDept_ID As Nullable(Of Decimal)
  Private m_OldDept_Name_TX As String
  Private m_OldDiscount_Type_TX As String
  Private m_OldPromo_Name_TX As String

  ''' <summary>
  ''' Baseline values filled by AcceptChanges and exposed through the Original properties. Comparing
  ''' them with the current properties shows which fields changed since the last AcceptChanges.
  ''' </summary>
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgStore_ID As Nullable(Of Decimal)
  Private m_OrgStore_Name_TX As String
  Private m_OrgRef_Sale_Dtl_CD As String
  Private m_OrgSale_Dtl_ID As Nullable(Of Decimal)
  Private m_OrgUPC_TX As String
  Private m_OrgName_TX As String
  Private m_OrgQty_Sold_NR As Nullable(Of Decimal)
  Private m_OrgUnit_Price_NR As Nullable(Of Decimal)
  Private m_OrgReg_Price_NR As Nullable(Of Decimal)
  Private m_OrgDiscount_Percent_NR As Nullable(Of Decimal)
  Private m_OrgDiscount_Amnt_NR As Nullable(Of Decimal)
  Private m_OrgRef_Price_CD As String
  Private m_OrgSale_Dtl_DT As Nullable(Of DateTime)
  Private m_OrgCategory_ID As Nullable(Of Decimal)
  Private m_OrgCategory_Name_TX As String
  Private m_OrgDept_ID As Nullable(Of Decimal)
  Private m_OrgDept_Name_TX As String
  Private m_OrgDiscount_Type_TX As String
  Private m_OrgPromo_Name_TX As String

  ''' <summary>
  ''' Collection this row belongs to, which CancelEdit uses to remove a row that is still new.
  ''' Friend scope lets code in the same assembly set it without going through ParentList.
  ''' </summary>
  Friend m_ParentList As V_SaleDiscountAnalysisReportCollection

  ''' <summary>
  ''' Plain accessor with no notification. Leaving it Nothing simply turns off the removal step in
  ''' CancelEdit.
  ''' </summary>
  Public Property ParentList As V_SaleDiscountAnalysisReportCollection
    Get
      Return m_ParentList
    End Get
    Set(value As V_SaleDiscountAnalysisReportCollection)
      m_ParentList = value
    End Set
  End Property

  '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
  ' Copies values in original copy
  '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
  Public Overrides Sub AcceptChanges()

    ' Each current value is copied into its baseline field, so afterwards every Original property
    ' equals its current property. For example, a Qty_Sold_NR of 4 makes OriginalQty_Sold_NR 4.
    Me.m_OrgItem_ID = Me.m_Item_ID
    Me.m_OrgStore_ID = Me.m_Store_ID
    Me.m_OrgStore_Name_TX = Me.m_Store_Name_TX
    Me.m_OrgRef_Sale_Dtl_CD = Me.m_Ref_Sale_Dtl_CD
    Me.m_OrgSale_Dtl_ID = Me.m_Sale_Dtl_ID
    Me.m_OrgUPC_TX = Me.m_UPC_TX
    Me.m_OrgName_TX = Me.m_Name_TX
    Me.m_OrgQty_Sold_NR = Me.m_Qty_Sold_NR
    Me.m_OrgUnit_Price_NR = Me.m_Unit_Price_NR
    Me.m_OrgReg_Price_NR = Me.m_Reg_Price_NR
    Me.m_OrgDiscount_Percent_NR = Me.m_Discount_Percent_NR
    Me.m_OrgDiscount_Amnt_NR = Me.m_Discount_Amnt_NR
    Me.m_OrgRef_Price_CD = Me.m_Ref_Price_CD
    Me.m_OrgSale_Dtl_DT = Me.m_Sale_Dtl_DT
    Me.m_OrgCategory_ID = Me.m_Category_ID
    Me.m_OrgCategory_Name_TX = Me.m_Category_Name_TX
    Me.m_OrgDept_ID = Me.m_Dept_ID
    Me.m_OrgDept_Name_TX = Me.m_Dept_Name_TX
    Me.m_OrgDiscount_Type_TX = Me.m_Discount_Type_TX
    Me.m_OrgPromo_Name_TX = Me.m_Promo_Name_TX
    ' The base AcceptChanges is called only after all twenty baseline fields have been refreshed.
    MyBase.AcceptChanges()
  End Sub

  '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
  ' Copies current values to backup
  '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
  Public Overrides Sub BeginEdit()
    ' Only the first BeginEdit of a session takes a snapshot. A second call while m_Editing is
    ' already True leaves the backup untouched, so CancelEdit rolls back to the state before the
    ' first call.
    If Not Me.m_Editing Then

      Me.m_OldItem_ID = Me.m_Item_ID
      Me.m_OldStore_ID = Me.m_Store_ID
      Me.m_OldStore_Name_TX = Me.m_Store_Name_TX
      Me.m_OldRef_Sale_Dtl_CD = Me.m_Ref_Sale_Dtl_CD
      Me.m_OldSale_Dtl_ID = Me.m_Sale_Dtl_ID
      Me.m_OldUPC_TX = Me.m_UPC_TX
      Me.m_OldName_TX = Me.m_Name_TX
      Me.m_OldQty_Sold_NR = Me.m_Qty_Sold_NR
      Me.m_OldUnit_Price_NR = Me.m_Unit_Price_NR
      Me.m_OldReg_Price_NR = Me.m_Reg_Price_NR
      Me.m_OldDiscount_Percent_NR = Me.m_Discount_Percent_NR
      Me.m_OldDiscount_Amnt_NR = Me.m_Discount_Amnt_NR
      Me.m_OldRef_Price_CD = Me.m_Ref_Price_CD
      Me.m_OldSale_Dtl_DT = Me.m_Sale_Dtl_DT
      Me.m_OldCategory_ID = Me.m_Category_ID
      Me.m_OldCategory_Name_TX = Me.m_Category_Name_TX
      Me.m_OldDept_ID = Me.m_Dept_ID
      Me.m_OldDept_Name_TX = Me.m_Dept_Name_TX
      Me.m_OldDiscount_Type_TX = Me.m_Discount_Type_TX
      Me.m_OldPromo_Name_TX = Me.m_Promo_Name_TX
    End If

    ' Set on every call, including nested ones that skipped the snapshot.
    Me.m_Editing = True
  End Sub

  '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
  ' Copies original values back to current
  '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
  Public Overrides Sub CancelEdit()
    ' The backup is restored only inside an edit session. Without a prior BeginEdit, the Old
    ' fields may hold default or stale values, so they are skipped.
    If Me.m_Editing Then

      ' Fields are written directly rather than through the properties, so reverting a value calls
      ' NotifyPropertyChanged for none of them.
      Me.m_Item_ID = Me.m_OldItem_ID
      Me.m_Store_ID = Me.m_OldStore_ID
      Me.m_Store_Name_TX = Me.m_OldStore_Name_TX
      Me.m_Ref_Sale_Dtl_CD = Me.m_OldRef_Sale_Dtl_CD
      Me.m_Sale_Dtl_ID = Me.m_OldSale_Dtl_ID
      Me.m_UPC_TX = Me.m_OldUPC_TX
      Me.m_Name_TX = Me.m_OldName_TX
      Me.m_Qty_Sold_NR = Me.m_OldQty_Sold_NR
      Me.m_Unit_Price_NR = Me.m_OldUnit_Price_NR
      Me.m_Reg_Price_NR = Me.m_OldReg_Price_NR
      Me.m_Discount_Percent_NR = Me.m_OldDiscount_Percent_NR
      Me.m_Discount_Amnt_NR = Me.m_OldDiscount_Amnt_NR
      Me.m_Ref_Price_CD = Me.m_OldRef_Price_CD
      Me.m_Sale_Dtl_DT = Me.m_OldSale_Dtl_DT
      Me.m_Category_ID = Me.m_OldCategory_ID
      Me.m_Category_Name_TX = Me.m_OldCategory_Name_TX
      Me.m_Dept_ID = Me.m_OldDept_ID
      Me.m_Dept_Name_TX = Me.m_OldDept_Name_TX
      Me.m_Discount_Type_TX = Me.m_OldDiscount_Type_TX
      Me.m_Promo_Name_TX = Me.m_OldPromo_Name_TX
    End If
    ' This check sits outside the m_Editing test. A new object is therefore removed from its
    ' parent list even when CancelEdit is called without a BeginEdit.
    If Me.m_NewObject Then
      ' A row not attached to any collection is left in place; only its edit state is reset.
      If Me.m_ParentList IsNot Nothing Then
        Me.m_ParentList.Remove(Me)
      End If
    End If
    ' Ends the edit session so the next BeginEdit takes a fresh snapshot.
    Me.m_Editing = False
  End Sub

  ''' <summary>
  ''' Plain accessor with no notification. LoadDataFromDto fills it from the dto, and GetDto copies
  ''' it out.
  ''' </summary>
  Public Property DtoGUID As Guid
    Get
      Return Me.m_DtoGUID
    End Get
    Set(value As Guid)
      Me.m_DtoGUID = value
    End Set
  End Property

#Region " Properties "

  ''' <summary>
  ''' The getter returns Nothing when the field is empty and the unwrapped value otherwise, which is
  ''' the same nullable result as returning the field itself.
  ''' </summary>
  Public Property Item_ID As Nullable(Of Decimal)
    Get
      If Not Me.m_Item_ID.HasValue Then
        Return Nothing
      Else
        Return Me.m_Item_ID.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Item_ID.HasValue Then
        ' Case one is Nothing to a value, for example Nothing to 7. It stores the value and
        ' notifies.
        Me.m_Item_ID = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Item_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Item_ID.HasValue And Not value.HasValue Then
        ' Case two is a value to Nothing. It stores Nothing and notifies.
        Me.m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso Not value.Equals(Me.m_Item_ID) Then
        ' Case three is two values that differ. Nullable Equals compares decimals numerically, so
        ' replacing 7 with 7.00 matches no branch, raises nothing, and the field keeps 7 with its
        ' original scale. Replacing 7 with 8 stores and notifies. Nothing over Nothing also
        ' matches no branch.
        Me.m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Setting the value the field already holds, as when the same dto is loaded again, leaves the
  ''' field untouched and fires no notification.
  ''' </summary>
  Public Property Store_ID As Nullable(Of Decimal)
    Get
      If Not Me.m_Store_ID.HasValue Then
        Return Nothing
      Else
        Return Me.m_Store_ID.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Store_ID.HasValue Then
        Me.m_Store_ID = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Store_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Store_ID.HasValue And Not value.HasValue Then
        Me.m_Store_ID = value
        NotifyPropertyChanged("Store_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Store_ID.HasValue AndAlso Not value.Equals(Me.m_Store_ID) Then
        Me.m_Store_ID = value
        NotifyPropertyChanged("Store_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' String setters treat Nothing and an empty string as one empty state and notify only on a real
  ''' change.
  ''' </summary>
  Public Property Store_Name_TX As String
    Get
      Return Me.m_Store_Name_TX
    End Get
    Set(value As String)
      ' Empty to non-empty: stores the value and notifies.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Store_Name_TX) Then
        Me.m_Store_Name_TX = value
        NotifyPropertyChanged("Store_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Store_Name_TX) And String.IsNullOrEmpty(value) Then
        Me.m_Store_Name_TX = value
        NotifyPropertyChanged("Store_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Store_Name_TX) AndAlso Not value.Equals(Me.m_Store_Name_TX) Then
        Me.m_Store_Name_TX = value
        NotifyPropertyChanged("Store_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-state and ordinal comparison rules as Store_Name_TX. A code that differs only in
  ''' letter case is stored as a new value.
  ''' </summary>
  Public Property Ref_Sale_Dtl_CD As String
    Get
      Return Me.m_Ref_Sale_Dtl_CD
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Ref_Sale_Dtl_CD) Then
        Me.m_Ref_Sale_Dtl_CD = value
        NotifyPropertyChanged("Ref_Sale_Dtl_CD")
      ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(value) Then
        Me.m_Ref_Sale_Dtl_CD = value
        NotifyPropertyChanged("Ref_Sale_Dtl_CD")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Sale_Dtl_CD) AndAlso Not value.Equals(Me.m_Ref_Sale_Dtl_CD) Then
        Me.m_Ref_Sale_Dtl_CD = value
        NotifyPropertyChanged("Ref_Sale_Dtl_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Compared numerically like Item_ID, so 12 and 12.0 count as the same identifier and produce no
  ''' notification.
  ''' </summary>
  Public Property Sale_Dtl_ID As Nullable(Of Decimal)
    Get
      If Not Me.m_Sale_Dtl_ID.HasValue Then
        Return Nothing
      Else
        Return Me.m_Sale_Dtl_ID.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Sale_Dtl_ID.HasValue Then
        Me.m_Sale_Dtl_ID = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Sale_Dtl_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Sale_Dtl_ID.HasValue And Not value.HasValue Then
        Me.m_Sale_Dtl_ID = value
        NotifyPropertyChanged("Sale_Dtl_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Sale_Dtl_ID.HasValue AndAlso Not value.Equals(Me.m_Sale_Dtl_ID) Then
        Me.m_Sale_Dtl_ID = value
        NotifyPropertyChanged("Sale_Dtl_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Because the comparison is ordinal, 0123 and 123 count as different codes, and the change is
  ''' stored and notified.
  ''' </summary>
  Public Property UPC_TX As String
    Get
      Return Me.m_UPC_TX
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_UPC_TX) Then
        Me.m_UPC_TX = value
        NotifyPropertyChanged("UPC_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_UPC_TX) And String.IsNullOrEmpty(value) Then
        Me.m_UPC_TX = value
        NotifyPropertyChanged("UPC_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_UPC_TX) AndAlso Not value.Equals(Me.m_UPC_TX) Then
        Me.m_UPC_TX = value
        NotifyPropertyChanged("UPC_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Clearing a name to either Nothing or an empty string notifies once. Switching between those
  ''' two empty forms does nothing.
  ''' </summary>
  Public Property Name_TX As String
    Get
      Return Me.m_Name_TX
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
        Me.m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(value) Then
        Me.m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not value.Equals(Me.m_Name_TX) Then
        Me.m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Read by ExtDiscAmnt together with Discount_Amnt_NR. Clearing either one makes ExtDiscAmnt
  ''' return 0.
  ''' </summary>
  Public Property Qty_Sold_NR As Nullable(Of Decimal)
    Get
      If Not Me.m_Qty_Sold_NR.HasValue Then
        Return Nothing
      Else
        Return Me.m_Qty_Sold_NR.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Qty_Sold_NR.HasValue Then
        Me.m_Qty_Sold_NR = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Qty_Sold_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Qty_Sold_NR.HasValue And Not value.HasValue Then
        Me.m_Qty_Sold_NR = value
        NotifyPropertyChanged("Qty_Sold_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Qty_Sold_NR.HasValue AndAlso Not value.Equals(Me.m_Qty_Sold_NR) Then
        Me.m_Qty_Sold_NR = value
        NotifyPropertyChanged("Qty_Sold_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Not read by ExtDiscAmnt. Its change check follows the same three cases as Item_ID.
  ''' </summary>
  Public Property Unit_Price_NR As Nullable(Of Decimal)
    Get
      If Not Me.m_Unit_Price_NR.HasValue Then
        Return Nothing
      Else
        Return Me.m_Unit_Price_NR.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Unit_Price_NR.HasValue Then
        Me.m_Unit_Price_NR = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Unit_Price_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Unit_Price_NR.HasValue And Not value.HasValue Then
        Me.m_Unit_Price_NR = value
        NotifyPropertyChanged("Unit_Price_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Unit_Price_NR.HasValue AndAlso Not value.Equals(Me.m_Unit_Price_NR) Then
        Me.m_Unit_Price_NR = value
        NotifyPropertyChanged("Unit_Price_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Stored independently of Unit_Price_NR. Nothing in this class derives one price from the other.
  ''' </summary>
  Public Property Reg_Price_NR As Nullable(Of Decimal)
    Get
      If Not Me.m_Reg_Price_NR.HasValue Then
        Return Nothing
      Else
        Return Me.m_Reg_Price_NR.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Reg_Price_NR.HasValue Then
        Me.m_Reg_Price_NR = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Reg_Price_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Reg_Price_NR.HasValue And Not value.HasValue Then
        Me.m_Reg_Price_NR = value
        NotifyPropertyChanged("Reg_Price_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Reg_Price_NR.HasValue AndAlso Not value.Equals(Me.m_Reg_Price_NR) Then
        Me.m_Reg_Price_NR = value
        NotifyPropertyChanged("Reg_Price_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Kept separate from Discount_Amnt_NR. Setting the percent does not recompute the amount or
  ''' ExtDiscAmnt.
  ''' </summary>
  Public Property Discount_Percent_NR As Nullable(Of Decimal)
    Get
      If Not Me.m_Discount_Percent_NR.HasValue Then
        Return Nothing
      Else
        Return Me.m_Discount_Percent_NR.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Discount_Percent_NR.HasValue Then
        Me.m_Discount_Percent_NR = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Discount_Percent_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Discount_Percent_NR.HasValue And Not value.HasValue Then
        Me.m_Discount_Percent_NR = value
        NotifyPropertyChanged("Discount_Percent_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Discount_Percent_NR.HasValue AndAlso Not value.Equals(Me.m_Discount_Percent_NR) Then
        Me.m_Discount_Percent_NR = value
        NotifyPropertyChanged("Discount_Percent_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Second operand of ExtDiscAmnt. A change here alters that result, but only Discount_Amnt_NR
  ''' itself is announced through NotifyPropertyChanged.
  ''' </summary>
  Public Property Discount_Amnt_NR As Nullable(Of Decimal)
    Get
      If Not Me.m_Discount_Amnt_NR.HasValue Then
        Return Nothing
      Else
        Return Me.m_Discount_Amnt_NR.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Discount_Amnt_NR.HasValue Then
        Me.m_Discount_Amnt_NR = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Discount_Amnt_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Discount_Amnt_NR.HasValue And Not value.HasValue Then
        Me.m_Discount_Amnt_NR = value
        NotifyPropertyChanged("Discount_Amnt_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Discount_Amnt_NR.HasValue AndAlso Not value.Equals(Me.m_Discount_Amnt_NR) Then
        Me.m_Discount_Amnt_NR = value
        NotifyPropertyChanged("Discount_Amnt_NR")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-state and ordinal comparison rules as the other string properties.
  ''' </summary>
  Public Property Ref_Price_CD As String
    Get
      Return Me.m_Ref_Price_CD
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Ref_Price_CD) Then
        Me.m_Ref_Price_CD = value
        NotifyPropertyChanged("Ref_Price_CD")
      ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Price_CD) And String.IsNullOrEmpty(value) Then
        Me.m_Ref_Price_CD = value
        NotifyPropertyChanged("Ref_Price_CD")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Price_CD) AndAlso Not value.Equals(Me.m_Ref_Price_CD) Then
        Me.m_Ref_Price_CD = value
        NotifyPropertyChanged("Ref_Price_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' DateTime equality compares ticks only and ignores Kind. A UTC and a local value with the same
  ''' ticks therefore match no branch, and the stored Kind is kept.
  ''' </summary>
  Public Property Sale_Dtl_DT As Nullable(Of DateTime)
    Get
      If Not Me.m_Sale_Dtl_DT.HasValue Then
        Return Nothing
      Else
        Return Me.m_Sale_Dtl_DT.Value
      End If
    End Get
    Set(value As Nullable(Of DateTime))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Sale_Dtl_DT.HasValue Then
        Me.m_Sale_Dtl_DT = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Sale_Dtl_DT")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Sale_Dtl_DT.HasValue And Not value.HasValue Then
        Me.m_Sale_Dtl_DT = value
        NotifyPropertyChanged("Sale_Dtl_DT")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Sale_Dtl_DT.HasValue AndAlso Not value.Equals(Me.m_Sale_Dtl_DT) Then
        Me.m_Sale_Dtl_DT = value
        NotifyPropertyChanged("Sale_Dtl_DT")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Nullable decimal with the same null, value and numeric-equality cases as Item_ID.
  ''' </summary>
  Public Property Category_ID As Nullable(Of Decimal)
    Get
      If Not Me.m_Category_ID.HasValue Then
        Return Nothing
      Else
        Return Me.m_Category_ID.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Category_ID.HasValue Then
        Me.m_Category_ID = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Category_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Category_ID.HasValue And Not value.HasValue Then
        Me.m_Category_ID = value
        NotifyPropertyChanged("Category_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Category_ID.HasValue AndAlso Not value.Equals(Me.m_Category_ID) Then
        Me.m_Category_ID = value
        NotifyPropertyChanged("Category_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Writing an empty string over Nothing, or Nothing over an empty string, leaves the field as it
  ''' was and raises nothing.
  ''' </summary>
  Public Property Category_Name_TX As String
    Get
      Return Me.m_Category_Name_TX
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Category_Name_TX) Then
        Me.m_Category_Name_TX = value
        NotifyPropertyChanged("Category_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Category_Name_TX) And String.IsNullOrEmpty(value) Then
        Me.m_Category_Name_TX = value
        NotifyPropertyChanged("Category_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Category_Name_TX) AndAlso Not value.Equals(Me.m_Category_Name_TX) Then
        Me.m_Category_Name_TX = value
        NotifyPropertyChanged("Category_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same three-case check as Category_ID. Writing Nothing over Nothing raises nothing.
  ''' </summary>
  Public Property Dept_ID As Nullable(Of Decimal)
    Get
      If Not Me.m_Dept_ID.HasValue Then
        Return Nothing
      Else
        Return Me.m_Dept_ID.Value
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      ' Special handling is required for nullables
      ' to support change tracking.  The reason is that
      ' when nullable is changed the HasValue property
      ' can change from True to False without changing
      ' the actual value.
      '+++++++++++++++++++++++++++++++++++++++++++++++++
      If value.HasValue And Not Me.m_Dept_ID.HasValue Then
        Me.m_Dept_ID = value
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        NotifyPropertyChanged("Dept_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf Me.m_Dept_ID.HasValue And Not value.HasValue Then
        Me.m_Dept_ID = value
        NotifyPropertyChanged("Dept_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      ElseIf value.HasValue AndAlso Me.m_Dept_ID.HasValue AndAlso Not value.Equals(Me.m_Dept_ID) Then
        Me.m_Dept_ID = value
        NotifyPropertyChanged("Dept_ID")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-state rule as Category_Name_TX. Only a move between empty and non-empty, or between
  ''' two different non-empty strings, notifies.
  ''' </summary>
  Public Property Dept_Name_TX As String
    Get
      Return Me.m_Dept_Name_TX
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Dept_Name_TX) Then
        Me.m_Dept_Name_TX = value
        NotifyPropertyChanged("Dept_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Dept_Name_TX) And String.IsNullOrEmpty(value) Then
        Me.m_Dept_Name_TX = value
        NotifyPropertyChanged("Dept_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Dept_Name_TX) AndAlso Not value.Equals(Me.m_Dept_Name_TX) Then
        Me.m_Dept_Name_TX = value
        NotifyPropertyChanged("Dept_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Case-sensitive ordinal comparison, so two type codes differing only in letter case are stored
  ''' as different values.
  ''' </summary>
  Public Property Discount_Type_TX As String
    Get
      Return Me.m_Discount_Type_TX
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Discount_Type_TX) Then
        Me.m_Discount_Type_TX = value
        NotifyPropertyChanged("Discount_Type_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Discount_Type_TX) And String.IsNullOrEmpty(value) Then
        Me.m_Discount_Type_TX = value
        NotifyPropertyChanged("Discount_Type_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Discount_Type_TX) AndAlso Not value.Equals(Me.m_Discount_Type_TX) Then
        Me.m_Discount_Type_TX = value
        NotifyPropertyChanged("Discount_Type_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string rules as Discount_Type_TX.
  ''' </summary>
  Public Property Promo_Name_TX As String
    Get
      Return Me.m_Promo_Name_TX
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Promo_Name_TX) Then
        Me.m_Promo_Name_TX = value
        NotifyPropertyChanged("Promo_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Promo_Name_TX) And String.IsNullOrEmpty(value) Then
        Me.m_Promo_Name_TX = value
        NotifyPropertyChanged("Promo_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Promo_Name_TX) AndAlso Not value.Equals(Me.m_Promo_Name_TX) Then
        Me.m_Promo_Name_TX = value
        NotifyPropertyChanged("Promo_Name_TX")
      End If
    End Set
  End Property

#End Region

#Region " Original Properties "

  ''' <summary>
  ''' Returns the baseline field set by AcceptChanges. On an object built by the twenty-argument
  ''' constructor, these properties stay Nothing until AcceptChanges runs.
  ''' </summary>
  Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
    Get
      Return Me.m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalStore_ID As Nullable(Of Decimal)
    Get
      Return Me.m_OrgStore_ID
    End Get
  End Property

  Public ReadOnly Property OriginalStore_Name_TX As String
    Get
      Return Me.m_OrgStore_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Sale_Dtl_CD As String
    Get
      Return Me.m_OrgRef_Sale_Dtl_CD
    End Get
  End Property

  Public ReadOnly Property OriginalSale_Dtl_ID As Nullable(Of Decimal)
    Get
      Return Me.m_OrgSale_Dtl_ID
    End Get
  End Property

  Public ReadOnly Property OriginalUPC_TX As String
    Get
      Return Me.m_OrgUPC_TX
    End Get
  End Property

  Public ReadOnly Property OriginalName_TX As String
    Get
      Return Me.m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalQty_Sold_NR As Nullable(Of Decimal)
    Get
      Return Me.m_OrgQty_Sold_NR
    End Get
  End Property

  Public ReadOnly Property OriginalUnit_Price_NR As Nullable(Of Decimal)
    Get
      Return Me.m_OrgUnit_Price_NR
    End Get
  End Property

  Public ReadOnly Property OriginalReg_Price_NR As Nullable(Of Decimal)
    Get
      Return Me.m_OrgReg_Price_NR
    End Get
  End Property

  Public ReadOnly Property OriginalDiscount_Percent_NR As Nullable(Of Decimal)
    Get
      Return Me.m_OrgDiscount_Percent_NR
    End Get
  End Property

  Public ReadOnly Property OriginalDiscount_Amnt_NR As Nullable(Of Decimal)
    Get
      Return Me.m_OrgDiscount_Amnt_NR
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Price_CD As String
    Get
      Return Me.m_OrgRef_Price_CD
    End Get
  End Property

  Public ReadOnly Property OriginalSale_Dtl_DT As Nullable(Of DateTime)
    Get
      Return Me.m_OrgSale_Dtl_DT
    End Get
  End Property

  Public ReadOnly Property OriginalCategory_ID As Nullable(Of Decimal)
    Get
      Return Me.m_OrgCategory_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCategory_Name_TX As String
    Get
      Return Me.m_OrgCategory_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal)
    Get
      Return Me.m_OrgDept_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDept_Name_TX As String
    Get
      Return Me.m_OrgDept_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalDiscount_Type_TX As String
    Get
      Return Me.m_OrgDiscount_Type_TX
    End Get
  End Property

  Public ReadOnly Property OriginalPromo_Name_TX As String
    Get
      Return Me.m_OrgPromo_Name_TX
    End Get
  End Property

  ''' <summary>
  ''' This row type reports no primary key, so PkId is Nothing for every instance.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    Get
      Return Nothing
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Loads the dto and then accepts the loaded values as the new baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(dto As dtoV_SaleDiscountAnalysisReport)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Set Accept to False to load values while keeping the previous baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(dto As dtoV_SaleDiscountAnalysisReport, Accept As Boolean)
    ' StartDataLoad and EndDataLoad bracket the property writes below, and each setter still
    ' applies its own change check.
    Me.StartDataLoad()
    '+++++++++++++++++++++++++++++++++++++++++++++
    Me.m_Dto = dto
    ' The dto must not be Nothing. Reading dto.DtoGUID would then throw NullReferenceException
    ' after StartDataLoad has run, and its matching EndDataLoad would never be reached.
    Me.DtoGUID = dto.DtoGUID

    ' IsDeleted comes straight from the dto. The twenty values then go through their property
    ' setters rather than the fields, so the setter rules apply. An empty string in the dto does
    ' not replace a field holding Nothing, while a dto value of Nothing clears a field that had a
    ' value.
    Me.IsDeleted = dto.IsDeleted
    Me.Item_ID = dto.Item_ID
    Me.Store_ID = dto.Store_ID
    Me.Store_Name_TX = dto.Store_Name_TX
    Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
    Me.Sale_Dtl_ID = dto.Sale_Dtl_ID
    Me.UPC_TX = dto.UPC_TX
    Me.Name_TX = dto.Name_TX
    Me.Qty_Sold_NR = dto.Qty_Sold_NR
    Me.Unit_Price_NR = dto.Unit_Price_NR
    Me.Reg_Price_NR = dto.Reg_Price_NR
    Me.Discount_Percent_NR = dto.Discount_Percent_NR
    Me.Discount_Amnt_NR = dto.Discount_Amnt_NR
    Me.Ref_Price_CD = dto.Ref_Price_CD
    Me.Sale_Dtl_DT = dto.Sale_Dtl_DT
    Me.Category_ID = dto.Category_ID
    Me.Category_Name_TX = dto.Category_Name_TX
    Me.Dept_ID = dto.Dept_ID
    Me.Dept_Name_TX = dto.Dept_Name_TX
    Me.Discount_Type_TX = dto.Discount_Type_TX
    Me.Promo_Name_TX = dto.Promo_Name_TX
    Me.EndDataLoad()
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    If Accept Then
      ' With Accept True, AcceptChanges makes the Original properties equal the loaded dto values.
      ' With False, the earlier baseline stays and may differ from the loaded values.
      Me.AcceptChanges()
    End If
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    LoadDataInChildDtos()
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
  End Sub

  ''' <summary>
  ''' Each call builds a new dto and stores it in m_Dto. A dto returned earlier does not reflect
  ''' edits made afterwards.
  ''' </summary>
  Public Function GetDto() As dtoV_SaleDiscountAnalysisReport

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Me.m_Dto = New dtoV_SaleDiscountAnalysisReport
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++

    Me.m_Dto.DtoGUID = Me.DtoGUID
    ' IsDeleted is sent in every state. The two flags below exclude each other: an inserted object
    ' sets only IsInserted, even if it was changed after insertion, and HasChanges is set only for
    ' objects that are not inserted.
    Me.m_Dto.IsDeleted = Me.IsDeleted
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    If Me.IsInserted Then
      '+++++++++++++++++++++++++++++++++++++++++++++++++++
      ' Flag that this is a new entity so the data tier
      ' and understand that it doesn't exist on the backend
      ' yet.
      '+++++++++++++++++++++++++++++++++++++++++++++++++++
      Me.m_Dto.IsInserted = True
      '+++++++++++++++++++++++++++++++++++++++++++++++++++
    ElseIf Me.HasChanges Then
      '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
      ' Optimistic Current Flag. If any data values have changed
      ' then flag the entity as changed
      '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
      Me.m_Dto.HasChanges = True
      '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    End If
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Me.m_Dto.Item_ID = Me.Item_ID
    ' Current values are copied, not the Original ones. This method writes no baseline values into
    ' the dto.
    Me.m_Dto.Store_ID = Me.Store_ID
    Me.m_Dto.Store_Name_TX = Me.Store_Name_TX
    Me.m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
    Me.m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID
    Me.m_Dto.UPC_TX = Me.UPC_TX
    Me.m_Dto.Name_TX = Me.Name_TX
    Me.m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
    Me.m_Dto.Unit_Price_NR = Me.Unit_Price_NR
    Me.m_Dto.Reg_Price_NR = Me.Reg_Price_NR
    Me.m_Dto.Discount_Percent_NR = Me.Discount_Percent_NR
    Me.m_Dto.Discount_Amnt_NR = Me.Discount_Amnt_NR
    Me.m_Dto.Ref_Price_CD = Me.Ref_Price_CD
    Me.m_Dto.Sale_Dtl_DT = Me.Sale_Dtl_DT
    Me.m_Dto.Category_ID = Me.Category_ID
    Me.m_Dto.Category_Name_TX = Me.Category_Name_TX
    Me.m_Dto.Dept_ID = Me.Dept_ID
    Me.m_Dto.Dept_Name_TX = Me.Dept_Name_TX
    Me.m_Dto.Discount_Type_TX = Me.Discount_Type_TX
    Me.m_Dto.Promo_Name_TX = Me.Promo_Name_TX
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    GetChildDtos()
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Return Me.m_Dto
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
  End Function

  ''' <summary>
  ''' Makes a copy through the parameterless constructor, so LoadNew runs on it first, and then
  ''' copies the twenty values through the setters.
  ''' </summary>
  Public Function GetClone() As V_SaleDiscountAnalysisReport
    Dim newObj As New V_SaleDiscountAnalysisReport

    ' A new GUID keeps the clone from sharing its dto identity with the source row.
    newObj.DtoGUID = System.Guid.NewGuid()
    ' Only the twenty data values are copied. IsDeleted, Ext_Price_NR, ParentList and the backup
    ' and baseline fields are not, and AcceptChanges is not called, so this method leaves the
    ' clone's Original properties unset.
    newObj.Item_ID = Me.Item_ID
    newObj.Store_ID = Me.Store_ID
    newObj.Store_Name_TX = Me.Store_Name_TX
    newObj.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
    newObj.Sale_Dtl_ID = Me.Sale_Dtl_ID
    newObj.UPC_TX = Me.UPC_TX
    newObj.Name_TX = Me.Name_TX
    newObj.Qty_Sold_NR = Me.Qty_Sold_NR
    newObj.Unit_Price_NR = Me.Unit_Price_NR
    newObj.Reg_Price_NR = Me.Reg_Price_NR
    newObj.Discount_Percent_NR = Me.Discount_Percent_NR
    newObj.Discount_Amnt_NR = Me.Discount_Amnt_NR
    newObj.Ref_Price_CD = Me.Ref_Price_CD
    newObj.Sale_Dtl_DT = Me.Sale_Dtl_DT
    newObj.Category_ID = Me.Category_ID
    newObj.Category_Name_TX = Me.Category_Name_TX
    newObj.Dept_ID = Me.Dept_ID
    newObj.Dept_Name_TX = Me.Dept_Name_TX
    newObj.Discount_Type_TX = Me.Discount_Type_TX
    newObj.Promo_Name_TX = Me.Promo_Name_TX

    ' The clone is returned without being added to any collection; the caller must attach it if
    ' needed.
    Return newObj
  End Function

End Class
